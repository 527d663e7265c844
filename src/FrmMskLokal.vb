' Holds the per-form state of a partial form class (a MySQL connection, four data tables, an edit
' flag, string fields and a combo control) and a constructor that builds the designer controls.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win


Partial Public Class FrmMsk
    Private RSKPG As New WELTEVIK
    Private RsUser As New WELTEVIKUser
    Private RSTra As New WELTEVIKTra

    Private InEdit As Boolean
    ''' <summary>
    ''' The connection is created without a connection string, so one must be assigned before it is
    ''' opened.
    ''' </summary>
    Private conn As New MySqlConnection
    Private Formcaption As String
    Private SQLstr As String
    Private SP As String
    Private DaTb1 As New DataTable
    Private DaTb2 As New DataTable
    Private DaTb3 As New DataTable
    Private DaTb4 As New DataTable
    Private DateCode As DateTime
    Private Pembuat As String
    Private KodeTerima As String
    Private KodeBarang As String
    Private IDPGUDANG As String
    Private kd As String
    Private NamaBarang As String
    Private SPK As String
    Private KodeLokasi As String
    Private KodeDari As String
    Private _TempGrid As New Infragistics.Win.UltraWinGrid.UltraCombo

    ''' <summary>
    ''' InitializeComponent runs first so the designer-created controls exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
