' Lays out a Windows Forms window from Infragistics toolbars, a tab control, group boxes and a
' grid, plus plain text boxes, a combo box, two list boxes and three buttons. A DataSet, a
' DataTable and five DataColumn fields are declared next to the grid, with an ErrorProvider for
' per-control error marks. Beyond the controls, the class holds a MySqlConnection, a MySqlCommand
' and a query string as state shared by its members, along with string fields from cKode to
' cOperator. The constructor must build the controls before any control field is read.
Imports WELTEVIKPublic
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmLokasi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents fields start as Nothing, so InitializeComponent has to run before any control
    ''' field is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is True only on an explicit Dispose call; on the finalizer path, managed
            ' objects such as components must not be touched.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            ' Placed in Finally so the base Form still disposes itself even if disposing the
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TBarM As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmCompanyLokasi_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmCompanyLokasi_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmCompanyLokasi_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmCompanyLokasi_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmCompanyLokasi_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxRem As System.Windows.Forms.TextBox
    Friend WithEvents TBoxNama As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TBoxKode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DSLokasi As System.Data.DataSet
    Friend WithEvents DTLokasi As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents BtnUNew As System.Windows.Forms.Button
    Friend WithEvents GrdLokasi As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CBoxPKat As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents TabCtrl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LBoxMesin As System.Windows.Forms.ListBox
    Friend WithEvents TBoxMEsin As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnTNew As System.Windows.Forms.Button
    Friend WithEvents UltraTabPageControl3 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox3 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents LBoxOperator As System.Windows.Forms.ListBox
    Friend WithEvents TBoxOperator As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BtnKNew As System.Windows.Forms.Button

    ''' <summary>
    ''' cProg and cLogin are created as field initializers, so they exist before the constructor
    ''' body calls InitializeComponent.
    ''' </summary>
    Private cProg As New WELTEVIK
    Private cLogin As New WELTEVIKUser
    ''' <summary>
    ''' Defaults to False until some code sets it.
    ''' </summary>
    Private CanClosed As Boolean
    ''' <summary>
    ''' Built with no connection string, so one must be assigned before Open is called or opening
    ''' fails.
    ''' </summary>
    Private cn As New MySqlConnection
    Private cLokasi As String
    Private myQuery As String
    ''' <summary>
    ''' Only declared, so cmd stays Nothing until a command is assigned to it.
    ''' </summary>
    Private cmd As MySqlCommand

    ''' <summary>
    ''' These String fields start as Nothing rather than an empty string until they are given a
    ''' value.
    ''' </summary>
    Private cKode As String
    Private cKelKat As String
    Private cNama As String
    Private cRem As String
    Private cMesin As String
    Private cOperator As String

End Class
