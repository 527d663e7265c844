' Holds the group form's working state and the named values its other parts share: a database
' connection and command slots, edit counters, and small nested classes of tool keys, texts, SQL
' pieces and rights checks. Rights are read from RightsVar through read-only properties on every
' access, so a change to RightsVar shows at once. SQL pieces and pooled values come from the
' program's resources by key name.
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
    ''' InitializeComponent builds the designer-made controls, so code added here belongs after it;
    ''' controls are Nothing until it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
    ' Names the form's parts use and nothing declared: tool keys are the designer's, rights are
    ' what WELTEVIKUser.F_frmrights leaves in RightsVar, texts are the program's own.
    Private Class Menu
        Public Const Tool_Main_New As String = "New"
        Public Const Tool_Main_Save As String = "Save"
        Public Const Tool_Main_Delete As String = "Delete"
        Public Const Mode_New As Boolean = True
        Public Const Mode_Edit As Boolean = True
    End Class
    Dim VarToolStrip As Boolean
    ''' <summary>
    ''' Reads RightsVar.Kedit on each access instead of caching it, so the result follows RightsVar
    ''' at call time.
    ''' </summary>
    Private ReadOnly Property VarAllowEdit As Boolean
        Get
            Return RightsVar.Kedit
        End Get
    End Property
    Private ReadOnly Property VarAllowNew As Boolean
        Get
            Return RightsVar.Kadd
        End Get
    End Property
    Const Msg_User_Dup As String = "Sudah ada yang lain"

    Dim clsKonekDB As New WELTEVIK
    Dim cmdSimpan As MySqlCommand
    ''' <summary>
    ''' Schema and RightsTable forward SvrDB_ and F_UserRIGHT on each read; StrCon.DBUser returns
    ''' the same SvrDB_.
    ''' </summary>
    Private Class DbSetting
        Public Shared ReadOnly Property Schema As String
            Get
                Return SvrDB_
            End Get
        End Property
        Public Shared ReadOnly Property RightsTable As String
            Get
                Return F_UserRIGHT
            End Get
        End Property
    End Class
    ' Hidden lookups (SimpanHak, the rights' save): read by name from the program's resources;
    ' none is shipped, so each reads as Nothing / 0.
    Private Class StringPool
        ''' <summary>
        ''' Builds the key from n, so n = 4 asks for "StringPool_4"; GetString gives Nothing when no
        ''' resource has that key.
        ''' </summary>
        Public Shared Function [Get](ByVal n As Integer) As String
            Return My.Resources.ResourceManager.GetString("StringPool_" & n)
        End Function
    End Class
    Private Class NumberPool
        Public Shared Function [Get](ByVal n As Integer) As Integer
            ' An unknown key yields Nothing, which maps to 0; a stored value CInt cannot convert
            ' throws InvalidCastException.
            Dim o As Object = My.Resources.ResourceManager.GetObject("NumberPool_" & n)
            Return If(o Is Nothing, 0, CInt(o))
        End Function
    End Class

    Const CK_ON As Short = 1
    Const CK_OFF As Short = 0
    Const BRA_KT As String = "KT"
    Const STEP_ADD As String = ""
    Const STEP_UPDATE As String = "Delete"
    Const ITEM_ADD As String = "Tersimpan"
    Const ITEM_EDIT As String = "Terhapus"

    Private Class StrCon
        Public Shared ReadOnly Property DBUser As String
            Get
                Return SvrDB_
            End Get
        End Property
        Public Const TblUser As String = "user"
        ''' <summary>
        ''' CekTambah and CekEdit read the same RightsVar flags as VarAllowNew and VarAllowEdit, at
        ''' call time.
        ''' </summary>
        Public Shared ReadOnly Property CekTambah As Boolean
            Get
                Return RightsVar.Kadd
            End Get
        End Property
        Public Shared ReadOnly Property CekEdit As Boolean
            Get
                Return RightsVar.Kedit
            End Get
        End Property
    End Class
    Private Class StrMsg
        Public Const STTambah As String = "Delete"
    End Class
    Private Class MN
        Public Const MsTambah As Boolean = True
        Public Const MStrue As Boolean = True
    End Class
    ' Kode: the users' save. Its INSERT pieces are not in plain view (hidden lookups, read by name
    ' from the program's resources, so they read as Nothing); the rest is what its use implies.
    Private Class Kode
        ''' <summary>
        ''' The spaces inside these pieces let a table name and condition be joined straight on, as
        ''' in "DELETE FROM " &amp; table &amp; " WHERE " &amp; condition.
        ''' </summary>
        Public Const SQLDel As String = "DELETE FROM "
        Public Const SQLWhere As String = " WHERE "
        ''' <summary>
        ''' Shared read-only properties are set once, when Kode is first used, so a later resource
        ''' change is not seen during the run.
        ''' </summary>
        Public Shared ReadOnly Property SQLSelect As String = My.Resources.ResourceManager.GetString("Kode.SQLSelect")
        Public Shared ReadOnly Property SQLInsAks As String = My.Resources.ResourceManager.GetString("Kode.SQLInsAks")
        Public Shared ReadOnly Property SQLInsAksUser As String = My.Resources.ResourceManager.GetString("Kode.SQLInsAksUser")
        Public Shared ReadOnly Property SQLTutup As String = My.Resources.ResourceManager.GetString("Kode.SQLTutup")
        Public Shared ReadOnly Property SQLNoGrp As String = My.Resources.ResourceManager.GetString("Kode.SQLNoGrp")
        ''' <summary>
        ''' These texts start with a space so they can follow a name directly.
        ''' </summary>
        Public Const MsgSaveSuccess As String = " Terhapus"
        Public Const MsgEditSuccess As String = " Tersimpan"
        Public Const ErrMsg As String = "Error : "
        Public Const TbrSave As String = "Save"
        Public Const FlagYes As String = "Yes"
    End Class

    Const Pk_New As String = "New"
    Const Pk_Save As String = "Save"
    Const Pk_Delete As String = "Delete"
    Private ReadOnly Property AddGRight As Boolean
        Get
            Return RightsVar.Kadd
        End Get
    End Property
    ''' <summary>
    ''' DelGRight is the only delete flag read here; AddGRight returns the same Kadd as VarAllowNew.
    ''' </summary>
    Private ReadOnly Property DelGRight As Boolean
        Get
            Return RightsVar.Kdel
        End Get
    End Property
    Const Su_Level As Integer = 1
    Const cYes As String = "Yes"
End Class
