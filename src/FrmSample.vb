' Holds the form's designer-side setup and state. The constructor builds the controls, and Dispose
' releases the component container before the base form cleans up. The remaining fields hold
' per-form state: a MySQL connection, a command, three DataTables, helper objects, an UltraCombo
' created in code, and plain string, date and integer values.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSample
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers run before this body, so the connection, tables and helper objects
    ''' already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The component container is released only on an explicit dispose, not from a
            ' finalizer, and only if it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base cleanup still runs if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TBoxMaterialNama As System.Windows.Forms.TextBox

    Dim ObjWELTEVIK As New WELTEVIK()
    Private ObjUser As New WELTEVIKUser
    Private ObjTra As New WELTEVIKTra
    Private StatusBaru As Boolean
    ''' <summary>
    ''' The connection is created without a connection string, so one must be assigned before it is
    ''' opened.
    ''' </summary>
    Private MyConnection As New MySqlConnection
    Dim strSQL As String
    Dim strPesan As String
    Dim strHasil As String
    Dim sqlCmd As MySqlCommand
    Dim dt As New DataTable
    Dim dt2 As New DataTable
    Dim dt3 As New DataTable

    ''' <summary>
    ''' Because this combo is not declared WithEvents, Handles clauses cannot bind to its events;
    ''' AddHandler is needed.
    ''' </summary>
    Dim CboCustomer As New Infragistics.Win.UltraWinGrid.UltraCombo

    Dim TxtNo As String
    Dim Cbocus1 As String
    Dim TxtConsMod As String
    Dim TxtJenis As String
    Dim TxtProduk As String
    Dim TxtProdukNama As String
    Dim TxtUkuran As String
    Dim TxtMaterial As String
    Dim TxtMaterialNama As String
    Dim TxtWarna As String
    Dim TxtKelengkapan As String
    Dim TxtMasalah As String
    Dim TxtPeraturan As String
    Dim TxtKeterangan As String
    Dim TxtTgl As Date
    Dim TxtDelDate As Date
    Dim Cp1 As Integer
    Dim Cp2 As Integer
    Dim Tm1 As Integer
    Dim Tm2 As Integer

    Dim D1 As Integer
    Dim D2 As Integer
    Dim D3 As Integer
    Dim D4 As Integer
    Dim D5 As Integer
    Dim D6 As Integer
    Dim D7 As Integer
    Dim D8 As Integer

    Dim J1 As Integer
    Dim J2 As Integer
    Dim J3 As Integer
    Dim J4 As Integer
    Dim J5 As Integer
    Dim J6 As Integer

    Dim T1 As Integer
    Dim T2 As Integer

    Dim Jlh As Integer

End Class
