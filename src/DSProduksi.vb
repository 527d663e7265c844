''' <summary>
''' Production report DataSet (plain): the tables FrmPHPrint, FrmSMPrint, FrmSPKPrint and
''' FrmSamplePrint fill.
''' </summary>
Public Class DSProduksi
    Inherits DataSet

    ''' <summary>
    ''' The four tables are added in the order listed, with no padding, so each has only its named
    ''' columns.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        DataSetName = "DSProduksi"
        TambahTabel(Me, "FPenerimaanLg", "No_Terima,NmBrg,Berat,Kode_Form,KodeUP,Kd_Pst,Kd_Dir,NmVA,Ctt1,Ctt2,KetVA,KdMsk,KdAkunH,KonversiA,KdLaku,TypeLaku,KomType,KdAsal,UserID,Tgl_Proses,Ctt_Proses")
        TambahTabel(Me, "DSADM", "TGL,FR1,FR2,BPB,NOPO,KODESUPP,KODEBRG,NAMABRG,UNIT,SATUAN,ZAT2,NOBRG,KET,TGLIN")
        TambahTabel(Me, "SPK_TEMP", "Co_No,No_SO,No_PO,No_SPK,No_Historybom,Tanggal,Nama_Customer,Pro_Code,Pro_Name,Co_Status,BS_No,PRO,Qty,Unit_Name,Sub_PCode,Sub_PName,Sub_Qty,Sub_Unit,Sub_MatCode,Sub_MatName,Sub_ToMat,Sub_Unit_Mat,Tipe_Komposisi,Panel,Jml_Lapisan,Warna,PjgGelas,LbrGelas,Infuse,Absorbsi,Spcsheet,IHeatTbl,IHeatTblDepan,LiningDepan,Cat_Lain,Stitching,Handle,Sts_Gantung,QtyBahan,NamaBahan,FurBahan,Cat_Pesanan,Ket_Ctk1,Ket_Ctk2,Ket_Ctk3,Ket_Ctk4,Ket_Ctk5,Mtr_Bahan,Opsi_Bahan,NAMA,Sub_Material,Kaen_Face,HasilBahan,AL,SC,MI,MC,Hanger,Overdeck_Bahan,ET,TL,Webbing,Sablon,Bordir,Press")
        ' Here "8:Consignee" pads after No_Faktur (0) and Nama_Gmbr (1) with Kolom2 to Kolom7,
        ' which puts Consignee at 8. Each empty entry becomes "Kolom" plus its index, for example
        ' Kolom11.
        TambahTabel(Me, "Sample_Print", "No_Faktur,Nama_Gmbr,8:Consignee,Jenis_Brg,Tgl,,Deskripsi,Nama_Persh,Nama_Cv,No_Surat_Jalan,21:Jumlah,Nm1,Nm2,Nm3,Nm4,Nm5,Nm6,Nm7,Nm10,Nm11,Nm12,Nm13,,Nama_Pengirim,,Nm17,Nm18,Nm19,Nm20,Nm21,Nm22,Nm23,Nm24,Nm25,Nm26,51:Kurs,KdVal,MemoC,58:Pot_Promo")
    End Sub
End Class
