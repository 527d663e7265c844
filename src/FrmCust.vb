' Declares the designer-managed half of a customer form: the constructor builds the controls, and
' Dispose releases the component container before the base form cleans up. The WithEvents fields
' expose the tab pages, group boxes, address grid, tooltip, check box, numeric spinner and the
' DtAddr table with its columns, so handlers elsewhere in the class can bind to them. The private
' fields at the end hold working state shared by the rest of the class.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.Misc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCust
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until then each
    ''' WithEvents field is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs if disposing the container
        ' throws, so the base form's cleanup is never skipped.
        Try
            ' Owned components are disposed only on an explicit Dispose call, where disposing is
            ' True, and not on the finalizer path.
            If disposing Then
                ' The Nothing check covers a form whose container was never created.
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

    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents TabCtrl As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents DtAddr As System.Data.DataTable
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents GridAddr As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents ChkBoxBerikat As System.Windows.Forms.CheckBox
    Friend WithEvents NUDTOP As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn

    ''' <summary>
    ''' Field initializers run before the constructor body, so each form gets its own instances and
    ''' its own DBConn, which starts unopened and has no connection string.
    ''' </summary>
    Private WELTEVIK As New WELTEVIK
    Private WELTEVIKUser As New WELTEVIKUser
    Private WELTEVIKTra As New WELTEVIKTra
    Private AutoFilter As Boolean
    Dim DBConn As New MySqlConnection
    Private StrQuery, StrQueryG As String
    Private CmdExcl As MySqlCommand
    Private Vkode, Vnama, Vkota, Vpos, Vtlp, Vfax, Vweb, Vemail, VHp As String
    Private VNpwp, Vperson, Vket, Vsls As String
    Private VGabung As Date
    Private VReDist, VTOP As Integer

End Class
