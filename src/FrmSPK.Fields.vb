Imports MySql.Data.MySqlClient

''' <summary>
''' Fields the work order's files use but none of them declared. Each holds a value only this form
''' uses; its start value is the one its use implies (a tool key, a lookup key, a column).
''' </summary>
Partial Public Class FrmSPK
    Inherits System.Windows.Forms.Form

    ' Tool keys of the toolbar (InitializeComponent): every name the files use for the save, the
    ' delete, the new and the print tool points at one key.
    Private TbSave As String = "Tsave"
    Private cmdsave As String = "Tsave"
    Private cSave As String = "Tsave"
    Private arrTool() As String = {"TBtnBaru", "Tsave"}
    Private idxNew As Integer = 0
    Private idxAdd As Integer = 1
    Private menutrans_pestana As String = "Tprint"
    Private menutrans_status As String = "Tdel"

    ' Record status of the rights check on focus.
    Private trans_recidx As Integer
    Private statreceived As Integer

    ' "ADMIN" for a user of level 1 (every tool), else empty.
    Private otority As String = If(Ps_ap11 = 1, "ADMIN", "")
    Private namahead As String = ""

    ' Load and PClear state.
    Private p_FSPK As Boolean
    Private formlevel As String
    Private kodecab As String
    Private pilkode, pil_pic, tgl_input As String
    Private no_spk, no_sjual, no_so, no_kons, tgl_spk, tgl_jawal, tgl_kirim As String
    Private tot_item, jlh_total As Decimal
    Private urut_no As Date
    Private kode_item As String
    Private pake_so As Integer
    Private no_nomc, no_batch As String
    Private status_rs, status_edit, statuscetak As String
    Private kdao, nokalkulasi As String
    Private tglkali, tglspk As Date
    Private sisaqty As Decimal
    Private statusproses, flag_ulang As String
    Private c1ps, c2ps As Integer
    Private FlgIns As Boolean
    Private conk As MySqlConnection
    Private cmdk, cmdp As MySqlCommand
    Private readerk, readerp As MySqlDataReader
    Private lanjutan As String

    ' Lookups (FBrw) and what they hand back.
    Private strBrw, strBrw_produk, strBrw_keterangan, strbrw_stok, strBrw_gdg, strBrwsubcode As String
    Private strBrw_satuan, strBrw_kategori As String
    Private strBrw1_ket, strBrw1_bhs, strBrw1_kol3, strBrw1_kol4, strBrw1_kol5, strBrw1_kol6, strBrw1_kol7 As String
    Private strBrw1_paksa As Boolean
    Private string_doyok, string_dprod As String
    Private STREDITOR As String = "id"
    Private needsubcd As String
    Private ConAkses As String = ""
    Private ProdCpl As String = "kdprod"
    Private ProdCpl2 As String = "eddprod"
    Private PBrw_Item As String = "kdprod"
    Private PBrw_Item_Old As String = "kdprod"
    Private ObjectCancel As Boolean
    Private CidItem, CUomItem As String
    Private q_cancel As Boolean
    Private q_val As Object
    Private q_str As String
    Private BatalBrw As Boolean
    Private KodePrDt, NoNotaDt As String
    Private BrowseBatal As Boolean
    Private XBrw_Nama, XBrw_UOM, XBrw_NamaUOM As String
    Private XBrw_UOMUtama As Boolean
    Private XBrw_QtyUOM As Decimal

    ' One work order as FTampil1 loaded it.
    Private con As MySqlConnection
    Private StrStatUbahBahan As String
    Private StatTampil As Boolean
    Private tampil_stgl As String
    Private tampil_tggltrx, tampil_dtBAT As Date
    Private tampil_sbu As String
    Private tampil_JmlCOASLI As Decimal
    Private tampil_NO_APPROVE, tampil_ketSPK, tampil_BU1, tampil_BUJ1, tampil_bu1cruise As String
    Private StatusPolaDipake As String
    Private MinStockDipakai, MinStockTdkDipakai As Decimal
    Private STi_Design, STi_Film, STi_Pisau As String
    Private tampil_chkRevSPK As Integer

    ' The save (ProsesData) and its baselines.
    Private GSTGL As String
    Private GSEOF As String = ""
    Private NBaru As Boolean
    Private sSQL As String
    Private C_Pelanggan As New DataTable
    Private c_OutToKota As New DataTable
    Private ConDB As MySqlConnection = New WELTEVIK().F_con(Ps_Server, Ps_User_A, Ps_Pass_S, SvrDB_)
    Private CMDSQL As MySqlCommand
    Private KodeSPK As String = ""
    Private WLoginReg As String = ""
    Private GSKomputer As String = Environment.MachineName
    Private cbokdAvl As String = ""
    Private NoAvl, NoRefAvl As Integer
    Private TglAwal As Date
    Private cJml As Decimal
    Private cCatatan, kdDesign, KFilm, KPisau, Produk As String
    Private c_kdBhn, c_iBhn, c_NilBhn, c_nmBhn, c_kdPrs, c_NilPrs, c_nmPrs As Integer
    Private c_StBrg, c_OpBrg, c_kdUkur, c_kdUlg, c_JnsUlg, c_NilUlg, c_nmUlg As Integer

    ' Product, stock and the field handlers.
    Private gud As String = ""
    Private MyCmd As MySqlCommand
    Private StrShift, BomShelfLife As String
    Private intcavity As Integer
    Private tFmStyleCB, fbtnsts, UserF6 As Boolean
    Private ntmrsts As String
    Private DTSystem As Date = Now
    Private TTahap, TahapBaru, TAkses, AksesEdit, KodeAwal As String
    Private sTypeItem As String
    Private evuser, evinput As Integer
    Private sStatus As String
    Private NoUrutProduk As Integer
    Private NotaDt, ProdukDt As Integer
    Private Spasi As String = " "

    ' Material grid (GrdBahan on DtBom) columns by index, and GrdBahanUlang (DtProd) by key.
    Private cIcItem As Integer = 1
    Private cIcItemOld As Integer = 2
    Private cUom As Integer = 4
    Private cQty As Integer = 5
    Private cItemNo As String = "Nomor"
    Private cItem As String = "Nama"
    Private AFD As String = ""
    Private cDataHRD As String = "HRD"
    Private Msg_Hapus As String = "Hapus "
    Private _Masih_digunakan_oleh_bom_detail As String = " masih digunakan oleh bom detail"
    Private _ER_save_DB As String = " : gagal simpan ke database, "

    Private ReadOnly Property Caption As String
        Get
            Return Me.Text
        End Get
    End Property

    Private Enum FormMode
        Add
        Edit
    End Enum
    Private FMode As FormMode

    ''' <summary>
    ''' Tools 1 (refresh) and 2 (search) call PGrid, but no routine of the program lists work orders
    ''' and the form has no list for them: these tools do nothing.
    ''' </summary>
    Private Sub PGrid(ByVal strfilter As String)
    End Sub

End Class
