''' <summary>
''' Production report DataSet (plain): the tables the production reports fill. The first table is
''' the one FrmLapPemakaianMaterialPrint reads as Tables(0). DtLapFrmProduksi holds columns 6 to 38
''' for FrmLapOutStandingProduksiPrint's positional triples. ITBuat is the table
''' FrmLapProduksiHarianPrint names through its ITBuat value (columns through its HR* values).
''' </summary>
Public Class DSLapProduksi
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        DataSetName = "DSLapProduksi"
        TambahTabel(Me, "PemakaianMaterial", "SatuanStCode,Jumlah,MaterialName,BanyakStItem,BanyakSatuanSt,MaterialCategoryCode,MaterialTypeCode")
        TambahTabel(Me, "DtLapFrmProduksi", "Urur,Keterangan,Ginger,tglpakai,Bng,Pemilik,39:TglJoin,Enzym,Acukarex")
        TambahTabel(Me, "DtLapFrmProduksiP", "Urur,Keterangan,TglJoin,Id,Ginger,kdqty,Qty,Bgd,Pemilik,nodo")
        TambahTabel(Me, "TABEL2", "kode_produk,nama_produk,kode_notrans,nama_notrans,nama_pemasok,kategori,berat,flag,no_label")
        TambahTabel(Me, "tbl_FrmLapProduksi1", "VProdukName,VProdukCode,VRevBOMCode,VMesinProd,VMesinName,VDate,VDate2,VQty,VMic1,Classcode,VCaptureID,VNoKlise")
        TambahTabel(Me, "SELECT", "nmcab,nmusaha,no_order,destinasi,nm_mtrl,kebutuhan_mtrl,kode_lok,nama_lok,rlz,tgl")
        TambahTabel(Me, "DataLaporHarian", "Nomor,Tanggal,NamaPotongan,BObot,NamaBarang,TotBerat,PProduk,TObat,TObatIdx,KStandard,KodeCust,NamaCust,Lokasi,Operator,Proses,Masuk,Keluar,Ket,Posted")
        TambahTabel(Me, "TMP", "Lokasi,CPro1,CPro,Ket,NPro,Plant,QP1,drum,JP1,QP2,JP2,QR1,JR1,kemas1,kemas2")
        TambahTabel(Me, "Produksi", "kode_buat,master,jenis,nama,model,qty,satuan")
        TambahTabel(Me, "tbl_data", "det_pdp_tanggal,kode_pdp,jenis_barang,rollingid,Jumlah,item_id,item_name,lokasi_penyimpanan,sup_pdpd_dayname,hasilproduksi_number,satuan,idmtjki,shiftprodid")
        TambahTabel(Me, "ITBuat", "HR0001,HR0001k,HR0002,HR0003,HR0004,HR0004k,HRFK,HR0005,HR0006,HR0007,HR0008,HR0009,HR0010,HR0011,HR0012,HR0013,HRPERSEN,HRPPJ,VMONTH")
    End Sub
End Class
