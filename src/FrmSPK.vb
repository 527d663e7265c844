' Declares part of a Windows Forms form: designer-managed controls such as data columns, a context
' menu, text boxes, labels and a close button, plus private state for database work. The Imports
' lets the MySqlConnection and MySqlCommand field types below be written without their namespace.
' Every field here is per-instance, so all members of this partial class share them on the same
' form, and none holds a value until other code assigns it.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a matching Handles clause receive these objects' events, and
    ''' assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents CMnProduk1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents DataColumn29 As System.Data.DataColumn
    Friend WithEvents DataColumn30 As System.Data.DataColumn
    Friend WithEvents DataColumn31 As System.Data.DataColumn
    Friend WithEvents DataColumn32 As System.Data.DataColumn
    Friend WithEvents TBoxSF As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TBoxSFJ As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TBoxJP1 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TBoxKPisau As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TBoxKFilm As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TBoxKDesign As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents BtnCLose As System.Windows.Forms.Button

    Private Cn As WELTEVIK
    Private User As WELTEVIKUser
    Private Tra As WELTEVIKTra
    Private IsAdd As Boolean
    ''' <summary>
    ''' As fields, the connection and command live as long as the form and are shared by every
    ''' member rather than being local to one call.
    ''' </summary>
    Private CnBuka As MySqlConnection
    Private SQLString As String
    Private Cmd As MySqlCommand
    Private MySQLStringBahan As String
    Private dtTanggal As Date
    Private dtKirim As Date
    Private sNomor As String
    Private sKetSPK As String
    Private sSatuan As String
    Private sKetBahan As String
    Private sJenisBahan As String
    Private sNomorBPB As String
    Private sNomorProduksi As String
    Private sKodeKirim As String
    Private sNoKirim As String
    Private sNoSJK As String
    Private sKetKirim As String
    Private sJenisKirim As String
    Private sCustomer As String
    Private sAlamatCuts As String
    Private sNomorMC As String
    Private sPunyaSF As String
    ''' <summary>
    ''' Counts are Integer, so they overflow past about 2.1 billion, while the two amounts below are
    ''' Decimal, which keeps fractional quantities exact in base ten.
    ''' </summary>
    Private iJumlah As Integer
    Private iJumlahSPK As Integer
    Private iSisaSPK As Integer
    Private curStok As Decimal
    Private curBahan As Decimal
    ''' <summary>
    ''' Both tables start as Nothing, so code must create them before adding rows or reading
    ''' columns.
    ''' </summary>
    Private dtTableProses As DataTable
    Private dtTableBarang As DataTable

End Class
