' Declares the fields behind the FrmFaktur Windows form and handles its construction and disposal.
' The form combines Infragistics toolbars, group box, combo, grid and currency editors with
' standard text boxes, a date picker, a tooltip and an error provider. The grid sits beside an
' in-memory DataSet whose table DTFak has seventeen columns. Private fields hold a MySQL
' connection and command, SQL text, header and detail DataTables, and working strings, amounts and
' sizes. The constructor runs InitializeComponent, and Dispose releases the components container
' before the base form cleans up.
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports System.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms
Imports System


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmFaktur
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The toolbar manager works with the four dock areas below, which hold its toolbars along each
    ''' edge of the form.
    ''' </summary>
    Friend WithEvents TBarMgr As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmPO_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmMasuk_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents TBoxNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxKet As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TBoxCons As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The DataSet and its DTFak table give the form an in-memory table whose columns are the
    ''' DataColumn fields declared around it.
    ''' </summary>
    Friend WithEvents DSFAK As System.Data.DataSet
    Friend WithEvents DTFak As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DtpTgl As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The main grid. The currency editors below show money amounts as separate fields next to it.
    ''' </summary>
    Friend WithEvents GridFak As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents CEdtBayar As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtPPN As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtGTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtDisc As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents CEdtDiscA As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' An Infragistics combo, which can show several columns in its dropdown list.
    ''' </summary>
    Friend WithEvents CboCus As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents CEdtPPNB As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label2 As System.Windows.Forms.Label

    ''' <summary>
    ''' Each instance of the form creates its own instances of these three classes when it is
    ''' constructed.
    ''' </summary>
    Private WELTEVIK As New WELTEVIK
    Private WELTEVIKUser As New WELTEVIKUser
    Private WELTEVIKTra As New WELTEVIKTra
    Private Tekan As Boolean
    ''' <summary>
    ''' The connection is created here without a connection string, so it must be given one and
    ''' opened before OCommand can run against it.
    ''' </summary>
    Private OKoneksi As New MySqlConnection
    Dim CSQL As String
    Dim CSQL1 As String
    Private OCommand As MySqlCommand
    Dim CSQLDtl As String
    Dim DTanggal As DateTime
    ''' <summary>
    ''' Each form instance gets two empty DataTables, held apart from the designer's DTFak.
    ''' </summary>
    Dim DTHdr As New DataTable
    Dim DTDtl As New DataTable
    Dim COper As String
    Dim CKode As String
    Dim CNo As String
    Dim CCus As String
    Dim CKet As String
    Dim CUser As String
    Dim CPeriode As String
    ''' <summary>
    ''' Decimal fields start at 0 until code assigns them.
    ''' </summary>
    Dim Rp1 As Decimal
    Dim Rp2 As Decimal
    Dim Rp3 As Decimal

    ''' <summary>
    ''' These Integer fields start at 0 until code assigns them.
    ''' </summary>
    Dim HR As Integer
    Dim HT As Integer
    Dim Gap As Integer

    ''' <summary>
    ''' In Windows Forms, InitializeComponent creates the controls declared above, so it must run
    ''' before any code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing Then
                ' components stays Nothing if nothing was ever added to the container, so it is
                ' checked before Dispose is called.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
