' Partial Windows Forms class that declares the form's controls, a MySQL connection, helper-class
' instances, in-memory data tables and scalar fields for the values of one transaction. The
' constructor runs InitializeComponent before any other code in its body. Dispose releases the
' designer's component container and then always hands off to the base form.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPH
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses.
    ''' </summary>
    Friend WithEvents TBoxColli As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CBoJenis As System.Windows.Forms.ComboBox
    Friend WithEvents TboxJS As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CboProses As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TboxJT As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TboxJ2 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TboxJ1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TBoxReject As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TBoxTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents CBoOperator As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents CBoMesin As Infragistics.Win.UltraWinGrid.UltraCombo

    Dim ClsWELTEVIK As New WELTEVIK
    Dim ClsUser As New WELTEVIKUser
    Dim ClsTra As New WELTEVIKTra
    Dim _IsFormLoad As Boolean
    ''' <summary>
    ''' Each form instance gets its own connection object, which starts out unopened.
    ''' </summary>
    Dim Con As New MySql.Data.MySqlClient.MySqlConnection

    Dim strSql As String
    Dim strSQL1 As String
    Dim MyCom As MySql.Data.MySqlClient.MySqlCommand
    Dim Str As String
    ''' <summary>
    ''' These tables start empty and live as long as the form does.
    ''' </summary>
    Dim Htable As New DataTable
    Dim HtableBarang As New DataTable
    Dim DtableBarang As New DataTable
    Dim Dtable As New DataTable
    Dim Dt1table As New DataTable
    Dim tgl_exp As DateTime
    Dim Kode_user As String
    Dim Kode_sup As String
    Dim Kode_bc As String
    Dim Kode_brg As String
    Dim No_trans As String
    Dim Tgl_trans As String
    Dim WaktuSkg As String
    Dim No_kons As String
    Dim Flag As String
    Dim Ket As String
    Dim No_sj As String
    Dim IDProduct As String
    Dim Stdu As String
    Dim Proses As String
    ''' <summary>
    ''' Decimal fields start at 0 until assigned.
    ''' </summary>
    Dim dpp As Decimal
    Dim Ppn As Decimal
    Dim Total As Decimal


    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' When disposing is False, the call comes from finalization, so managed objects are
            ' left alone.
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' This is not declared WithEvents, so its events can only be attached with AddHandler. It is
    ''' created when field initializers run, before InitializeComponent in the constructor.
    ''' </summary>
    Dim CBoProdct As New Infragistics.Win.UltraWinGrid.UltraCombo

End Class
