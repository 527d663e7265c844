' Defines the designer-side half of a Windows Forms window: Infragistics toolbars, panel, grid,
' combo and currency editors, standard labels and text boxes, and an in-memory DataSet, alongside
' per-form fields for MySQL work. The constructor calls InitializeComponent before anything else,
' so every control field is filled in before code can touch it. Dispose releases the designer's
' component container and then hands over to the base form.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmPerlunasanPO
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CMnProduk As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TbarM As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents FrmPerlunasanPO_Fill_Panel As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents _FrmPO_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmPO_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmPO_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _FrmPO_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents Gbox1 As Infragistics.Win.Misc.UltraGroupBox
    Friend WithEvents CboSup As Infragistics.Win.UltraWinGrid.UltraCombo
    Friend WithEvents TBoxNo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents TBoxRem As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBoxCons As System.Windows.Forms.TextBox
    Friend WithEvents DTPTgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' DSAr, DtAr and the DataColumn fields make up an in-memory table declared WithEvents, so
    ''' handlers can react to its events as well as to the controls'.
    ''' </summary>
    Friend WithEvents DSAr As System.Data.DataSet
    Friend WithEvents DtAr As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents DataColumn6 As System.Data.DataColumn
    Friend WithEvents GrdAR As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents CEdtBayar As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CEdtTotal As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents TTips As System.Windows.Forms.ToolTip
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn

    ''' <summary>
    ''' Each of these is created with New when the form is constructed, so every open form gets its
    ''' own WELTEVIK, WELTEVIKUser and connection objects rather than sharing them.
    ''' </summary>
    Dim Konek As New WELTEVIK     'class utama
    Dim User As New WELTEVIKUser   'class User
    Dim IsClosing As Boolean
    ''' <summary>
    ''' The connection is built with no connection string, so one must be assigned and the
    ''' connection opened before a MyComm command can run on it.
    ''' </summary>
    Dim Conn As New MySqlConnection 'konek ke MYSQL
    Dim Str1 As String
    Dim Str2 As String
    Dim Str3 As String
    Dim MyComm As MySqlCommand  'variabel untuk query

    ''' <summary>
    ''' Starts as an empty table with no columns or rows.
    ''' </summary>
    Dim DtCekRow As New DataTable
    Dim Query As String         'variabel query save 
    Dim NoHd As String          'variabel untuk cek no kredit apakah edit mode atau insert mode
    Dim StrSisaPiutang As String
    Dim StrTemp As String
    Dim DTime As Date
    Dim DecSisa As Decimal

    ' Hidden lookup: the designer names its texts only by hex names. They are read by name from the
    ' program's resources, the way My.Resources does; none of them is shipped here, so each reads as
    ' Nothing.
    Private Class ResourceUtil
        ''' <summary>
        ''' ResourceManager.GetString looks the name up for the current UI culture and returns
        ''' Nothing, rather than throwing, when no entry has that exact name.
        ''' </summary>
        Friend Shared Function GetString(ByVal name As String) As String
            Return My.Resources.ResourceManager.GetString(name)
        End Function
    End Class

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, when disposing is True; the
            ' finalizer path skips them. The Nothing check covers a form whose designer never
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form still frees its window handle even if disposing a
            ' component throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
