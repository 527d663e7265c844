' Declares this form's MySQL connection, two data tables, instances of the WELTEVIK classes and
' public fields that other code can read or set, including Old-prefixed decimals and an
' UltraCombo. The constructor runs InitializeComponent, and Dispose releases the components
' container before the base form's disposal.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSJSet
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim ClsFrmDCbM As New WELTEVIK
    Dim ClsUser As New WELTEVIKUser
    Dim ClsTra As New WELTEVIKTra
    ''' <summary>
    ''' The connection is created with the form, but no connection string is set here.
    ''' </summary>
    Dim MyCn As New MySqlConnection
    Dim SQLCmd As String
    Dim SQLCmdT As MySqlCommand
    Dim blnVisible As Boolean
    Dim dtCari As New DataTable
    Dim dtBank As New DataTable

    Public OldStrdst As String

    Public strstdux As String

    Public CboUnit As New Infragistics.Win.UltraWinGrid.UltraCombo()

    Public intlnsj As Int32
    Public intlnco As Int32
    Public Inttrno As Int32
    Public IntGridline As Int32
    Public OldDecQty As Decimal
    Public OldDecStdq As Decimal
    Public OldDecfaktor As Decimal
    Public boobaru As Boolean
    Public OldDecPrice As Decimal
    Public OldDecDisc As Decimal
    Public OldDecDiscA As Decimal

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                ' This check skips disposal when components was never assigned.
                If Not (Me.components Is Nothing) Then
                    Me.components.Dispose()
                End If
            End If
        Finally
            ' Being in Finally, the base form is still disposed if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
