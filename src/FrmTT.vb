' Holds form-level state for FrmTT (a MySQL connection and command, a data table, working strings
' and a date) and builds its controls.
Option Explicit On
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports System.Data.SqlClient

Partial Public Class FrmTT

#Region "DEKLARASI"
    Dim Kls As New WELTEVIK
    Dim User As New WELTEVIKUser
    Dim DeleteMode As Boolean
    Dim Koneksi As New MySqlConnection
    Dim KodeLama, PrefixSes, TmpKode As String
    Dim ComNya As MySqlCommand
    Dim DTCus As New DataTable
    Dim Cnnstr, Ses, TmpStr, TmpStr2 As String
    Dim TmpTgl As Date

#End Region

    ''' <summary>
    ''' InitializeComponent builds the designer controls, so it runs before the form is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
