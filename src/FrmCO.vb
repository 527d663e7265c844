' Holds the form's shared state and its designer-declared controls. Three helper class instances,
' one MySQL connection and command, working DataTables and the Cr-prefixed scratch fields all live
' for the life of the form. A second part of the class, with InitializeComponent, creates the
' controls. The constructor must call it before any control field is used. Dispose releases the
' designer's component container and then the base form.
Imports MySql.Data.MySqlClient

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCO
    Inherits System.Windows.Forms.Form

#Region "Class"

    ''' <summary>
    ''' Each form instance gets its own three helper objects, created with the form before the
    ''' constructor body runs.
    ''' </summary>
    Private _ClassWELTEVIK As New WELTEVIK
    Private _ClassWELTEVIKUsr As New WELTEVIKUser
    Private _ClassWELTEVIKTra As New WELTEVIKTra

#End Region

#Region "Global Variable"

    ''' <summary>
    ''' A Boolean field starts as False until code sets it.
    ''' </summary>
    Dim _SaveSukses As Boolean

    ''' <summary>
    ''' The connection is built with no connection string, so it cannot open until one is assigned.
    ''' </summary>
    Dim _Conn As New MySqlConnection
    Dim MySQL As String

    ''' <summary>
    ''' Both names in this single Dim are String and start as Nothing.
    ''' </summary>
    Dim _OpenMdate, _OpenTime As String

    Dim _MySQLcmd As MySqlCommand

    ''' <summary>
    ''' These tables start with no columns and no rows; anything reading them first sees an empty
    ''' table.
    ''' </summary>
    Dim _DTSales As New DataTable
    Dim _DTAddress As New DataTable

    Dim _DTCust As New DataTable
    Dim _DTTPOJ As New DataTable

    ''' <summary>
    ''' An UltraCombo instance is created per form; Dim in a class body makes it Private.
    ''' </summary>
    Dim _FocusCombo As New UltraCombo

#End Region

#Region "Var Paset"

    ''' <summary>
    ''' String fields here default to Nothing, not to an empty string.
    ''' </summary>
    Dim CrNo, CrTgl, CrKet As String
    Dim CrCust, CrNoMFG, CrMFGTgl, CrNoPOQT, CrTPOJ As String
    Dim CrAdd, CrSales As String

    ''' <summary>
    ''' The Date fields default to Date.MinValue, the Decimal and Integer fields to 0.
    ''' </summary>
    Dim _CrTglTmp As Date
    Dim _CrDeadlineTmp As Date
    Dim _CrNilai, _CrTotal, _CrPPN, _CrBayar As Decimal
    Dim _tmpLama As Integer

#End Region

    ''' <summary>
    ''' InitializeComponent must run first; until it does, every WithEvents control field below is
    ''' Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose; a finalizer call passes
            ' False and skips them.
            If disposing Then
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
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new object moves the
    ''' handlers to it.
    ''' </summary>
    Friend WithEvents NUDLama As System.Windows.Forms.NumericUpDown
    Friend WithEvents DataSet2 As System.Data.DataSet
    Friend WithEvents DSCO As System.Data.DataSet
    Friend WithEvents DTCO As System.Data.DataTable
    Friend WithEvents DataColumn40 As System.Data.DataColumn
    Friend WithEvents DataColumn41 As System.Data.DataColumn
    Friend WithEvents DataColumn42 As System.Data.DataColumn
    Friend WithEvents DataColumn43 As System.Data.DataColumn
    Friend WithEvents DataColumn44 As System.Data.DataColumn
    Friend WithEvents DataColumn45 As System.Data.DataColumn
    Friend WithEvents DataColumn46 As System.Data.DataColumn
    Friend WithEvents DataColumn47 As System.Data.DataColumn
    Friend WithEvents DataColumn48 As System.Data.DataColumn
    Friend WithEvents DataColumn49 As System.Data.DataColumn
    Friend WithEvents DataColumn50 As System.Data.DataColumn
    Friend WithEvents DataColumn51 As System.Data.DataColumn
    Friend WithEvents DataColumn52 As System.Data.DataColumn
    Friend WithEvents CBoJenis As System.Windows.Forms.ComboBox
    Friend WithEvents TBoxNo1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxCons1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    ''' <summary>
    ''' The tab control hosts two page controls and a shared controls page.
    ''' </summary>
    Friend WithEvents TabC As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents DtJadwal As System.Data.DataTable
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents GrdJadwal As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents BtnJadwal As System.Windows.Forms.Button
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents CEdtDP As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' CboAddr is an Infragistics UltraCombo, unlike the plain ComboBox CBoJenis.
    ''' </summary>
    Friend WithEvents CboAddr As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents BtnCLose As System.Windows.Forms.Button

End Class
