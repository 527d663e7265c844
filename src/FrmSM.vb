Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    '--------------------------------------------------------------------------------
    ' --> Nama Class Cls
    '
    Private Clsr As New WELTEVIK
    Private ClsUser As New WELTEVIKUser
    Private ClsTra As New WELTEVIKTra

    '--------------------------------------------------------------------------------
    ' --> Property
    '
    Private DyMode As Boolean
    ''' <summary>
    ''' Each form instance gets its own connection object. Creating it does not open it.
    ''' </summary>
    Private _Koneksi As New MySqlConnection
    Private _SqlPerintah As String
    Private _LokasiNodaErr As String
    Private _MyCmd As MySqlCommand
    Private _StatForm As String
    ''' <summary>
    ''' Class-level Dim is Private. Both tables are created once per form instance.
    ''' </summary>
    Dim DtTabel As New DataTable
    Dim DtTabel1 As New DataTable
    ''' <summary>
    ''' Until assigned, this holds DateTime.MinValue.
    ''' </summary>
    Dim _DatimPrev As DateTime
    Private _SearchNoReg As String
    Private _searshKodeReg As String
    Private _SearchVendor As String
    Private _SearchNama As String
    Private _SearchNama1 As String
    Private _KodeUser As String
    Private _UserGroup As String
    ''' <summary>
    ''' This combo is created in code and not declared WithEvents, so Handles clauses cannot attach
    ''' to it. It is not in components, so Dispose here does not release it.
    ''' </summary>
    Private CboCust As New UltraCombo


    ''' <summary>
    ''' InitializeComponent must run before any control on the form is used, so added setup code
    ''' belongs after it.
    ''' </summary>
    Public Sub New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the components throws, so the form's
        ' own resources are still released.
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then.
            If disposing Then
                ' The check keeps Dispose from failing when components was never assigned.
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
