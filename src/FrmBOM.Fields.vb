Imports MySql.Data.MySqlClient

''' <summary>
''' Fields the bill of materials' files use but none of them declared. Each holds a value only this
''' form uses; its start value is the one its use implies (a tool key, a table, a flag).
''' </summary>
Partial Public Class FrmBOM
    Inherits System.Windows.Forms.Form

    ' Tool keys of the toolbar (InitializeComponent): tool 0 new, 1 and 2 save, 5 delete.
    Private AddNew As String = "BtnNew"
    Private DelAct As String = "Tool_Delete"

    Private Function getCBBC() As String
        Return "BtnSave"
    End Function

    ' The group whose members may switch the save tool on from the finishing boxes: none named.
    Private Function getFN() As String
        Return ""
    End Function

    ' Save: the action tool 2 passes, the new-record flag and the key customer code.
    Private AccEdit As String = "Baru"
    Private cekTrans As Boolean
    Private KodeCust0 As String = "0"
    Private DB_Produk As New DataTable
    Private OldBaris, OldChk1, OldChk2, OldChk3, OldChk4, OldChk5, OldChk6, OldChk7, OldChk8, OldChk9 As Integer
    Private OldChk10, OldChk11, OldOW1, OldOW2, OldOv1, OldOv2, OldOv3, OldOv4, OldOv5, OldOv6 As Integer
    Private OldOv7, OldOv8, OldOv9, OldP1, OldP2, OldP3, OldPE, OldLF1, OldLF2, OldLF3 As Integer
    Private OldLF4, OldLF5, OldLS1, OldLS2, OldLS3, OldLS4, OldLS5, OldPL1, OldPL2, OldPL3 As Integer
    Private OldPL4, OldPB1, OldPB2, OldPB3, OldPB4, OldPB5 As Integer
    Private OldNoMC, OldSales, OldCus, OldPDimensi, OldPCruise, OldPUp, OldPKertas, OldPProses, OldPUPotong, OldPSerat As String
    Private OldPPlano, OldPPotong, OldOFilm, OldOMesin, OldOVL, OldPP, OldPPE, OldLF, OldLS, OldLSF As String
    Private OldLSheet, OldLDuplex, OldPPond, OldPpisau, OldPL, OldPJumlah, OldPLayer As String
    Private OldTgl As Date

    ' One product as FTampil loaded it.
    Private SelP As Boolean
    Private GLSelProd As String = ""
    Private GBoxHPP, GBoxHPS As String
    Private CBoAddrChk As String
    Private EDChange As Date
    Private PBoxHead1Chk, PBoxHead2Chk, PBoxHead3Chk, PBoxHead4Chk, PBoxHead5Chk, PBoxHead6Chk, PBoxHead7Chk, PBoxHead8Chk, PBoxHead9Chk, PBoxHead10Chk As Integer
    Private PBoxHead11Chk, PKertasChk, PProsesChk, PUPotongChk, PSeratChk, PPlanoChk, PPotongChk, PDimensiChk, PCruiseChk, PUpChk As Integer
    Private POv8Chk, POv9Chk, PP1Chk, PP2Chk, PP3Chk, PPEChk, LF1Chk, LF2Chk, LF3Chk, LF4Chk As Integer
    Private LF5Chk, LS1Chk, LS2Chk, LS3Chk, LS4Chk, LS5Chk, PL1Chk, PL2Chk, PL3Chk, PL4Chk As Integer
    Private PB1Chk, PB2Chk, PB3Chk, PB4Chk, PB5Chk As Integer
    Private BBoxPDimensi, BBoxPCruise, BBoxPUp, BBoxPKertas, BBoxPProses, BBoxPUPotong, BBoxPSerat, BBoxPPlano, BBoxPPotong, OffFilm As String
    Private OffMesin, OverComm, PPStr, PPEStr, LFStr, LSStr, LSFStr, LSheetStr, LDuplexStr, PPondStr As String
    Private PPisauStr, PLStr, PJumlahStr, PLayerStr As String

    ' PClear's reset values.
    Private FaceCalt, FaceCustId, FaceCustN, FaceNoFP As String
    Private FaceCaltTgl As Date
    Private BomNum1, BomNum2, BomNum3, BomNum4, BomNum5, BomNum6, BomNum7, BomNum8, BomNum9, BomNum10 As Integer
    Private BomNum11, BomNum12, BomNum13, BomNum14, BomNum15, BomNum16, BomNum17, BomNum18, BomNum19, BomNum20 As Integer
    Private BomNum21, BomNum22, BomNum23, BomNum24, BomNum25, BomNum26, BomNum27, BomNum28, BomNum29, BomNum30 As Integer
    Private BomNum31, BomNum32, BomNum33, BomNum34, BomNum35, BomNum36, BomNum37, BomNum38, BomNum39, BomNum40 As Integer
    Private BomNum41, BomNum42, BomNum43, BomNum44, BomNum45, BomNum46 As Integer
    Private BomStr1, BomStr2, BomStr3, BomStr4, BomStr5, BomStr6, BomStr7, BomStr8, BomStr9, BomStr10 As String
    Private BomStr11, BomStr12, BomStr13, BomStr14, BomStr15, BomStr16, BomStr17, BomStr18, BomStr19, BomStr20 As String
    Private BomStr21, BomStr22, BomStr23, BomStr24 As String
    Private SecDel As Boolean

    ' Lookups, tables and rights of the handlers.
    Private AccProduk As String = ""
    Private RePath As String = ""
    Private DBPrefix As String = SvrDB_ & "."
    Private S_sUsr As String = ""
    Private cTbLeft As String = "tbleft"
    Private ConMsSql As MySqlConnection
    Private strcmd As String
    Private KdDept As Integer
    Private debug As Integer
    Private Const KEY_MANAGER As Integer = 1
    Private XUsrLvl As String = If(Ps_ap11 = KEY_MANAGER, "Admin", "")

    Private Class modVar
        Public Shared S_acc_id, S_vou_id, S_emp_id, S_fab_id, S_fab_grp, S_col_id, S_ven_id, S_proc_id As String
        Public Shared S_form_nam, S_itm_id, S_com_id, S_styl_id, S_proc_shrt, S_sz_id, S_conn As String
        Public Shared S_is_enter As Boolean
    End Class

    Private Class FrmMenu
        Public Shared NavType, NavTypeEdit As String
    End Class

    Private Class FrmDashBoard
        Public Shared ProductionDashboard, MasterPlanning As String
    End Class

    Private Class clGlobal
        Public Shared TDaftar, TAktif As String
    End Class

End Class
