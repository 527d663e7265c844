''' <summary>
''' Sales report DataSet (plain): the tables the sales print forms fill. Tbl_Print1 comes first,
''' because FrmFakturPrint also reads it as Tables(0). NmTrans is the table FrmSJPrint names
''' through its NmTrans value.
''' </summary>
Public Class DSJual
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        DataSetName = "DSJual"
        TambahTabel(Me, "Tbl_Print1", "npsnd,tggl,ckp,almt,singkatan,ket,kelurahann,permintaan,hal,pokok,total,grand_total,over_hrd,harga,diskon_ty,dh_harga,discons,ma_pokoun,diskon_p,naget,diskon_totaly,diskon_pp,tunai,ddh_naget,sekseks,keterangan,nomor_inden,belum_bayar,ckd_nota,nomor_dm,kd_lep,no_inden,jml_inden,jml_inden_ok,tx_catatan,nu_jmh,kd_lep_p,nu_ppn,nu_up,kd_lepa")
        TambahTabel(Me, "mCOut1", "BNo_Verf,BCust,BName,No_PER,SC_Tag,No_Suplier,KnNmr10,tJdl,No1,No_noIes,LNo27,Qty_Sat,MeaN,HrgSat,TnkFCif,TnkUkurn,KursVal,TnkRupiah,TnkTarif,JnsBrng,No_Jns,KdRbu,No_Urut,Remark,Bahan")
        TambahTabel(Me, "V_Laporan", "kdbeli,kdbarang,namabarang,Ket,pemb,satuan,hj,s1,kdpemb,tgl,jml,harga,si")
        TambahTabel(Me, "TableFPJ", "fnojual,fpkp,nilai,fnamac,falamat,fdetjual,satuan")
        TambahTabel(Me, "Transaksi", "No_TandaTerima,BuktiTransfer,Pemb_Nama,Pemb_Kota,NoBrg,Qty,Total,Pemb_Telepone,TotalQty")
        TambahTabel(Me, "NmTrans", "JualDate,JualNo1,GdgCust,,Kepada,QtyNt,StatShip,,,Info1,Info2,Info3,Src1,,,Ket1,DriverNm,,LokasiNm,BrgNm", 23)
    End Sub
End Class
