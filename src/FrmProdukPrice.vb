' Declares the controls, in-memory data tables and working fields of a product price form built on
' Infragistics toolbar, tab and grid controls, with a MySQL connection and SQL text kept as
' form-level state. Field initializers run first, then the constructor calls InitializeComponent
' to create the WithEvents controls. Dispose releases the component container before the base form
' cleans up.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinStatusBar
Imports Infragistics.Win.UltraMessageBox
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmProdukPrice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if releasing the components throws.
        Try
            ' Components are released only on explicit disposal; when disposing is False, other
            ' managed objects may already be finalized.
            If disposing Then
                ' components stays Nothing when no container-owned components exist, so this check
                ' avoids a NullReferenceException.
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

    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmProduk_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmProduk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents DSProduk As System.Data.DataSet
    Friend WithEvents DTProduk As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents GridProduk As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DtHarga As System.Data.DataTable
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents TabCtrl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents GrdHarga As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents TBoxCari As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn

    ''' <summary>
    ''' These three helper objects are created per form instance by field initializers, before the
    ''' constructor body runs.
    ''' </summary>
    Dim WELTEVIKSys As New WELTEVIK
    Dim KPGUSys As New WELTEVIKUser
    Dim WELTEVIKTra As New WELTEVIKTra

    ''' <summary>
    ''' IsLoad starts as False because Boolean fields default to False.
    ''' </summary>
    Dim IsLoad As Boolean
    ''' <summary>
    ''' One connection object is created per form, with no connection string set at this point.
    ''' </summary>
    Dim conn As New MySqlConnection
    Dim SqlText As String
    Dim SqlPrice As String
    ''' <summary>
    ''' SqlComm is Nothing until a command is assigned, so it must be set before use.
    ''' </summary>
    Dim SqlComm As MySqlCommand

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, or those fields are still
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
