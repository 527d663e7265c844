' Holds the state of a Windows form that works with a MySQL connection and command, three data
' tables and an Infragistics combo box, and frees its designer components when it is disposed.
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports Infragistics
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSJ
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim ClsJL As New WELTEVIK, CUser As New WELTEVIKUser, CTra As New WELTEVIKTra
    ''' <summary>
    ''' CKon is created without a connection string, so one must be assigned before it is opened.
    ''' </summary>
    Dim Ket As Boolean, CKon As New MySqlConnection
    Dim sKon, sSQL As String, CKom As MySqlCommand, sBukti As String
    Dim dtSKom As New DataTable, dtsJL As New DataTable, dtsalses As New DataTable
    Private TglNow As DateTime, KdAcc, KdCust, KdStf, KdKel, KdAlm, KdNm, KdStaff, KdBrg As String
    Dim wbo_TRCUSTOMER As New Infragistics.Win.UltraWinGrid.UltraCombo
    Private sKodeSO As String

    Private Hitung1, Hitung2, Hitung3, hitung4 As Decimal
    Private intCekTOPCust, intCekTOPCo, intCekTOPCust2 As Integer

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before anything else
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The disposing flag is False during finalization, when managed objects must not be
            ' touched. The check also skips forms whose components container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placing this in Finally ensures the base form is disposed even if components.Dispose
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
