''' <summary>
''' Purchase report DataSet (plain): the tables the purchase print forms fill, most of them by
''' position.
''' </summary>
Public Class DSBeli
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        DataSetName = "DSBeli"
        TambahTabel(Me, "tblPO", "txt_pono,txt_sppcno,txt_pocusno,date_pocust,txt_potgl,7:txt_supid,txt_supshortname,txt_supshortname2,13:txt_sppcamount,txt_sppcbsn,txt_poqty,18:txt_price,txt_itemamount,txt_pokgwd,txt_kgwd4,txt_k,26:txt_pocatatan", 30)
        TambahTabel(Me, "cerdetP", "22:pur2jumlah,,pur2sisahari,brgjmlstok,,pur2hrgsatuan,,pur2hargaM,,pur2disc1,pur2disc2,brgsatuan,225:narpor,trnomor,supnama,,,prsnama,pttnama,pbrnama,237:trkd2nilai", 242)
        TambahTabel(Me, "tblPerlunasanPOTransaksi", "IDSup,Tanggal,IDStockFabrik,IDBHN,IDWRNA,Satuan,Harga,QtyKG,QtyRoll,PODari,Ket,NmBhn")
        TambahTabel(Me, "View_TTImport", "TTP,Tgl_TT,Currency,Kurs,Jumlah,Keterangan,Departemen,Jmlh_Acc_Dr,Jmlh_Acc_Cr")
    End Sub
End Class
