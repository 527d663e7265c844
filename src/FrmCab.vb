' Holds the fields, constants and rights-derived properties for a WinForms form that works with
' MySQL data through Infragistics tab, toolbar, editor and grid controls. Each rights property and
' helper reads RightsVar flags at the moment it is accessed, so a change to those flags takes
' effect on the next read. Text, SQL and numeric settings come from the program's resources by
' key.
Imports MySql.Data.MySqlClient
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTabControl
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinEditors
Imports Infragistics.Win.UltraWinGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCab
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataColumn7 As System.Data.DataColumn
    Friend WithEvents DataColumn8 As System.Data.DataColumn
    Friend WithEvents DataColumn9 As System.Data.DataColumn
    Friend WithEvents DataColumn10 As System.Data.DataColumn
    Friend WithEvents DataColumn11 As System.Data.DataColumn
    Friend WithEvents DataColumn12 As System.Data.DataColumn
    Friend WithEvents DataColumn13 As System.Data.DataColumn
    Friend WithEvents DataColumn14 As System.Data.DataColumn
    Friend WithEvents DataColumn15 As System.Data.DataColumn
    Friend WithEvents DataColumn16 As System.Data.DataColumn
    Friend WithEvents DataColumn17 As System.Data.DataColumn
    Friend WithEvents DataColumn18 As System.Data.DataColumn
    Friend WithEvents DataColumn19 As System.Data.DataColumn
    Friend WithEvents DataColumn20 As System.Data.DataColumn
    Friend WithEvents DataColumn21 As System.Data.DataColumn
    Friend WithEvents DataColumn22 As System.Data.DataColumn
    Friend WithEvents DataColumn23 As System.Data.DataColumn
    Friend WithEvents DataColumn24 As System.Data.DataColumn
    Friend WithEvents DataColumn25 As System.Data.DataColumn
    Friend WithEvents DataColumn26 As System.Data.DataColumn
    Friend WithEvents DataColumn27 As System.Data.DataColumn
    Friend WithEvents DataColumn28 As System.Data.DataColumn
    Friend WithEvents UltraTabSharedControlsPage1 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents UltraTabPageControl1 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraTabPageControl2 As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents UltraGroupBox2 As Infragistics.Win.Misc.UltraGroupBox

    ''' <summary>
    ''' Each form instance gets its own WELTEVIK and WELTEVIKUser objects, so nothing set on them is
    ''' shared with other open forms.
    ''' </summary>
    Dim ClssWELTEVIK As New WELTEVIK
    ''' <summary>
    ''' Each form instance has its own WELTEVIK and WELTEVIKUser objects, created when the field
    ''' initialisers run before New's body.
    ''' </summary>
    Dim ClssUser As New WELTEVIKUser
    Dim IsOpse As Boolean
    ''' <summary>
    ''' The connection is created with no connection string, so one must be assigned before Open is
    ''' called.
    ''' </summary>
    Dim MyConA As New MySqlConnection
    Dim MySQLDtCek, MySQLDt As String
    Dim MyCommand As MySqlCommand
    Dim Com2Add, syar, cmd1, cmd2, qry As String

    ''' <summary>
    ''' Until they are assigned, these String fields hold Nothing and the Date fields hold
    ''' Date.MinValue.
    ''' </summary>
    Dim Kodbra As String
    Dim Namabra As String
    Dim Almtbra As String
    Dim Kotabra As String
    Dim Poscode As String
    Dim TeleBr As String
    Dim NpwpBr As String
    Dim FaxBr As String
    Dim PkpBr As String
    Dim DtPkpBr As Date
    Dim DtNpwpBr As Date

    ''' <summary>
    ''' The designer's controls and DataColumns exist only after InitializeComponent runs, so any
    ''' setup that touches them has to come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        ' When disposing is False, the component list is left alone.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' Names the form's parts use and nothing declared: tool and tab keys are the designer's (tools
    ' by the index ToolClick acts on: 0 clear, 1 save, 2 delete, 4 exit), rights are what
    ' WELTEVIKUser.F_frmrights leaves in RightsVar, texts are the program's own.
    Dim AddAbl As Boolean
    Dim UserLevel As String = ""
    ''' <summary>
    ''' The value is recomputed on every read: "Y" when RightsVar.Kview is set, otherwise an empty
    ''' string.
    ''' </summary>
    Private ReadOnly Property AuthRead As String
        Get
            Return If(RightsVar.Kview, "Y", "")
        End Get
    End Property
    Dim Tempcdper, Tempcpem, TempCket, TempcdperKeu, TempcpemKeu, TempCketKeu As String
    Dim TempcdperBank, TempcpemBank, TempCketBank, TempNPWPBank, TempAdmBank, TempJbtSales, TempCketSales As String
    Dim Tempdper, Tempdper2 As Date

    Private Class FungsiPrimer
        Public Class NameTools
            Public Const ToolAdd As String = "SimpanToolbar"
            Public Const ToolSave As String = "RollbackToolbar"
        End Class
        ''' <summary>
        ''' Because the property is Shared, it needs no form instance, yet it still reflects the
        ''' current Kadd flag; BtnSave does the same with Kedit.
        ''' </summary>
        Public Shared ReadOnly Property BtnAdd As Boolean
            Get
                Return RightsVar.Kadd
            End Get
        End Property
        Public Shared ReadOnly Property BtnSave As Boolean
            Get
                Return RightsVar.Kedit
            End Get
        End Property
        ' Hidden lookup: the branch list and address SQL, read by name from the program's
        ' resources; none is shipped, so it reads as Nothing.
        Public Shared Function KonfigurasiMulti(ByVal strkode As String) As String
            Return My.Resources.ResourceManager.GetString(strkode)
        End Function
    End Class

    Const pMessageErrorBlank As String = "Tidak boleh kosong"
    Const cDelete As String = "Edit"
    ''' <summary>
    ''' The leading space lets this text follow a name directly, so a name &amp; pMsgDeleted reads
    ''' as the name followed by " Terhapus"; pMsgSaved works the same way.
    ''' </summary>
    Const pMsgDeleted As String = " Terhapus"
    ''' <summary>
    ''' The trailing space after SET lets column assignments be appended straight onto this text.
    ''' </summary>
    Const pSqlUpdate As String = "UPDATE rekanan SET "
    Const pMsgSaved As String = " Tersimpan"
    Dim savedate As String
    Dim newRNAMA, newXCAB, newNPWP, newPKP, newALAMAT, newKOTA, newPOS, newTLP, newFAX, newWEB, newEMAIL, newREM As String
    Dim newTGL, newPKPtgl As Date

    Private Class GConst
        Public Const address As Short = 0
        ''' <summary>
        ''' The brackets are needed because Char is a keyword. The value is a single quote, the
        ''' delimiter for SQL string literals.
        ''' </summary>
        Public Const [char] As String = "'"
        Public Const CustKodeCust As String = ""
        Public Const CustNamaCust As String = ""
    End Class

    Const PBAddr As String = "First"
    Const PBSubSbu As String = "Second"
    ''' <summary>
    ''' KacabEdt and FrmAddrEdt both mirror RightsVar.Kedit, while FrmAddrStat mirrors
    ''' RightsVar.Kadd.
    ''' </summary>
    Private ReadOnly Property KacabEdt As Boolean
        Get
            Return RightsVar.Kedit
        End Get
    End Property
    Private ReadOnly Property FrmAddrEdt As Boolean
        Get
            Return RightsVar.Kedit
        End Get
    End Property
    Private ReadOnly Property FrmAddrStat As Boolean
        Get
            Return RightsVar.Kadd
        End Get
    End Property
    ''' <summary>
    ''' Both mode constants are True, so a test on either one always passes.
    ''' </summary>
    Const ModeSave As Boolean = True
    Const ModeNew As Boolean = True
    Const DefEmp As String = ""
    ''' <summary>
    ''' The starting value of 0 is the index of the first row.
    ''' </summary>
    Dim MmDefRow As Integer = 0
    ' Hidden lookup: the address delete's SQL and messages.
    Private Class StrRes
        Public Shared Function GetText(ByVal n As Integer) As String
            ' The key is built from the number, so n = 3 looks up "StrRes_3".
            Return My.Resources.ResourceManager.GetString("StrRes_" & n)
        End Function
    End Class

    Dim IsHome As Integer = 0
    Dim IsHomeEdit As Integer = 0

    ' Hidden lookup: the keys, tool keys and flags of the date and box handlers (FrmCab.DetailFieldKeys.vb).
    Private Class Umum
        Public Class Konstanta
            Public Shared Function Nilai(ByVal n As Integer) As Integer
                ' For n = 5 the key is "Nilai_5". A missing object gives 0; otherwise the stored
                ' object goes through CInt, which throws if it cannot be converted.
                Dim o As Object = My.Resources.ResourceManager.GetObject("Nilai_" & n)
                Return If(o Is Nothing, 0, CInt(o))
            End Function
        End Class
        Public Class Pengguna
            ''' <summary>
            ''' HakUbah follows RightsVar.Kedit and HakTambah follows RightsVar.Kadd, both read
            ''' fresh on each access.
            ''' </summary>
            Public Shared ReadOnly Property HakUbah As Boolean
                Get
                    Return RightsVar.Kedit
                End Get
            End Property
            Public Shared ReadOnly Property HakTambah As Boolean
                Get
                    Return RightsVar.Kadd
                End Get
            End Property
        End Class
    End Class

    ''' <summary>
    ''' These properties return "SES" when the matching flag is set and an empty string otherwise.
    ''' LoginLevel and LoginLevelAdd both follow Kadd, and LoginLevelEdit follows Kedit.
    ''' </summary>
    Private ReadOnly Property LoginLevel As String
        Get
            Return If(RightsVar.Kadd, "SES", "")
        End Get
    End Property
    Private ReadOnly Property LoginLevelEdit As String
        Get
            Return If(RightsVar.Kedit, "SES", "")
        End Get
    End Property
    Private ReadOnly Property LoginLevelAdd As String
        Get
            Return If(RightsVar.Kadd, "SES", "")
        End Get
    End Property
End Class
