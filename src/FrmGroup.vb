Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinGrid
Imports System.Windows.Forms


Partial Public Class FrmGroup
    Dim ClsWELTEVIK As New WELTEVIK
    Dim ClsUser As New WELTEVIKUser
    Dim B_active As Boolean
    Dim CMysql As New MySqlConnection
    Dim Where As String
    Dim sSQL As String
    Dim MySQLCm As MySqlCommand
    Dim TmpKode As String
    Dim SysGroup As String
    Dim editGrid As Integer
    Dim EditStsGrid As Integer

    ''' <summary>
    ''' Creates the designer controls; code that uses the grids, tabs or toolbars must run after
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
