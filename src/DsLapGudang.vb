''' <summary>
''' Warehouse report DataSet (plain): the tables FrmClosing and the warehouse reports fill. Tbl_103
''' is the table FrmMsk names through its Tbl_103 value; its Jumlah starts at 0 (FrmMsk sets it on a
''' new row and adds to it on a repeated one).
''' </summary>
Public Class DsLapGudang
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        DataSetName = "DsLapGudang"
        TambahTabel(Me, "DtLaporanGudang", "GdgCode,BrgType,BrgCode,BrgLocation,Qty1,Qty2,Qty3,SaldoAwal,StatusData")
        TambahTabel(Me, "DT_LapGeneral", "TypeInv,Date,No,Reff,Receive,Send,Description,Activities,reff2,Nomor,nominal,ExpDate,nominal3,Print,nominal4,amount3,IdPrint,Subtot,logo")
        TambahTabel(Me, "DT", "Tgl_Bukti,No_Bukti,Kode_Proyek,Nama_Proyek,Kode_Produk,Nama_Produk,Satuan,Qty,Kode_Produk_Jadi,Qty_Produk,Qty_S_D,Qty_P_SD,Saldo_Akhir,Harga")
        TambahTabel(Me, "Tbl_103", "tglrtr,No_SRD,NoSigma,nameABREV,MAK,NoBarcode,QTYAWAL,QTYAKHIR,No_SR,Total,Jumlah=0")
    End Sub
End Class
