' Holds form-wide state (a MySQL connection and command, SQL text pieces, a DataTable and an
' edit-mode flag) and builds the form's designer controls when constructed.
Imports MySql.Data.MySqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Infragistics.Win.UltraWinGrid

Partial Public Class FrmPerlunasanFaktur
    Dim CLS As New WELTEVIK
    Dim User As New WELTEVIKUser
    Dim IsEditMode As Boolean
    Dim CConn As New MySqlConnection
    Dim SQLst, SQLwh, SQLord As String
    Dim CMd As MySqlCommand
    Dim DtTrx As New DataTable
    Dim TrNo, NotaNo, CusNo, StrTmp As String
    Dim OldDate As Date
    Dim MyVal As Decimal

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist before any code uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
