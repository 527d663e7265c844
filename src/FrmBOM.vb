' Declares the form's fields: event-bound text boxes, check boxes, a label and data columns, then
' private form-level state holding a MySQL connection and command, three record objects, a long
' run of scalar values and three data tables. None is assigned in these declarations, so each
' starts at its type's default value until code sets it. Because they are form-level fields, their
' values persist between calls to any of the form's methods.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBOM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets methods bind to each control's events through a Handles clause, and
    ''' Friend makes the control reachable from any code in the same assembly.
    ''' </summary>
    Friend WithEvents TboxPUp As System.Windows.Forms.TextBox
    Friend WithEvents TboxPCruise As System.Windows.Forms.TextBox
    Friend WithEvents TboxPDimensi As System.Windows.Forms.TextBox
    Friend WithEvents TBoxProduk As System.Windows.Forms.TextBox
    Friend WithEvents TBoxOVL As System.Windows.Forms.TextBox
    Friend WithEvents TBoxOMesin As System.Windows.Forms.TextBox
    Friend WithEvents TBoxOFilm As System.Windows.Forms.TextBox
    Friend WithEvents TBoxPPE As System.Windows.Forms.TextBox
    Friend WithEvents TBoxPP As System.Windows.Forms.TextBox
    Friend WithEvents TboxLDuplex As System.Windows.Forms.TextBox
    Friend WithEvents TboxLSheet As System.Windows.Forms.TextBox
    Friend WithEvents TboxLSF As System.Windows.Forms.TextBox
    Friend WithEvents TBoxLS As System.Windows.Forms.TextBox
    Friend WithEvents TBoxLF As System.Windows.Forms.TextBox
    Friend WithEvents TBoxPJumlah As System.Windows.Forms.TextBox
    Friend WithEvents TBoxPL As System.Windows.Forms.TextBox
    Friend WithEvents TBoxPpisau As System.Windows.Forms.TextBox
    Friend WithEvents TBoxPPond As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These DataColumn fields sit with the controls, but nothing here adds them to a table, so
    ''' their Table property stays Nothing until they are added to one.
    ''' </summary>
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    ''' <summary>
    ''' Each check box field is Nothing until a CheckBox instance is assigned, so reading Checked
    ''' before then throws a NullReferenceException.
    ''' </summary>
    Friend WithEvents ChkBox11 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOv7 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOv6 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLS4 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxLD1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents ChkBoxPB5 As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxOv9 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The three record objects start as Nothing, so no member of them can be used before
    ''' assignment.
    ''' </summary>
    Private MasterData As WELTEVIK
    Private UserD As WELTEVIKUser
    Private TranD As WELTEVIKTra
    ''' <summary>
    ''' Buka starts as False.
    ''' </summary>
    Private Buka As Boolean
    ''' <summary>
    ''' Con, Scom and Com start as Nothing, and a command can only execute on a MySqlConnection that
    ''' has been opened.
    ''' </summary>
    Private Con As MySqlConnection
    Private Scom As String
    Private sesion As String
    Private Com As MySqlCommand

    ''' <summary>
    ''' Every Integer among these V-prefixed fields starts at 0 and every String at Nothing, so
    ''' calling a String method on one before assignment throws.
    ''' </summary>
    Private VPCUst As String
    Private VPCBraille As String
    Private VPCVernis As String
    Private VPCsBB As String
    ''' <summary>
    ''' An unassigned VTgl reads as DateTime.MinValue rather than failing, so the type alone cannot
    ''' distinguish it from a set date.
    ''' </summary>
    Private VTgl As DateTime
    Private VNKur As Integer
    Private VNRev As Integer
    Private VNHal As Integer
    Private VNJmlP As Integer
    Private VNk01 As Integer
    Private VNk02 As Integer
    Private VNk03 As Integer
    Private VNPPler As Integer
    Private VNJmlLPP As Integer
    Private VNSekat As Integer
    Private VNJmlF As Integer
    Private VNJmlUV As Integer
    Private VPCpadding As String
    Private VPCAjust As String
    ''' <summary>
    ''' VNBUst through VNAjust are Strings, unlike the Integer VN fields around them, so they hold
    ''' text and need conversion before arithmetic.
    ''' </summary>
    Private VNBUst As String
    Private VNOW As String
    Private VNBraille As String
    Private VNVernis As String
    Private VNsBB As String
    Private VNpadding As String
    Private VNAjust As String
    Private VNSNLF As Integer
    Private VNSNLS As Integer
    Private VNJmlAM As Integer
    Private VNJmlDS As Integer
    Private VNJmlFS As Integer
    Private VNJmlFF As Integer
    Private VNFlap As Integer
    Private VNPPot As Integer
    Private VNPPlano As Integer
    Private VNSerat As Integer
    Private VNPUKertas As Integer
    Private Verr As String
    Private VKdOTM As String
    Private VKdOVL As String
    Private VNUp As Integer
    Private VNCruise As Integer
    Private VNDimensi As Integer
    Private VNJmlPlat As Integer
    Private VKdOMsn As String
    Private VKdOFilm As String
    Private VNJmlPisau As Integer
    Private VNJmlPond As Integer
    Private VNJmlLem As Integer
    Private VNJmlLam As Integer
    Private VNJmlPoly As Integer
    Private VNJmlEmbos As Integer
    Private VNJmlBrill As Integer
    Private VNJmlOfset As Integer
    Private VNJmlOVL As Integer
    Private VNJmlFilm As Integer
    Private VKdOfset As String
    Private VKdBrill As String
    Private VKdEmbos As String
    Private VKdKertas As String
    Private VKdProses As String
    Private VKdPlat As String
    Private VKdPisau As String
    Private VKdPond As String
    Private VNJmlMsn As Integer
    Private VNJmlKertas As Integer
    Private VNJmlProses As Integer
    Private VNJmlLayer As Integer
    Private VNJmlLF As Integer
    Private VNJmlLS As Integer
    Private VNJmlLSF As Integer
    Private VNJmlSheet As Integer
    Private VNJmlDuplex As Integer
    Private VKdLaminasi As String
    Private VKdLem As String
    ''' <summary>
    ''' The three DataTable fields are Nothing until assigned, so their Rows cannot be read before
    ''' then.
    ''' </summary>
    Private DtCus As System.Data.DataTable
    Private DtSales As System.Data.DataTable
    Private DtAddr As System.Data.DataTable
End Class
