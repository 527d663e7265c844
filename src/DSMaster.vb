''' <summary>
''' Rest of the master-data report DataSet: the tables the master print forms fill, beside the
''' typed DtBom.
''' </summary>
Partial Public Class DSMaster

    ''' <summary>
    ''' DtBom is added first, so it is Tables(0), and Aset, the first plain table, is Tables(1).
    ''' </summary>
    Public Sub New()
        MyBase.New()
        DataSetName = "DSMaster"
        Tables.Add(New DtBomDataTable)
        ' The list names 71 columns (indexes 0 to 70). Padding to 89 then appends Kolom71 through
        ' Kolom88, which callers can only reach by position.
        TambahTabel(Me, "Aset", "Noo,TglTrans,NamaProduk,KdProduk,BahanBaku,Qty,Totneed,Stock,JumOrder,JumOrderStck,Perlu,kQty,Salah,kSatuan,kSerialNo,kMerk,kType,kModel,kDimensi,kColor,kProduksi,kKuantitas,kKeterangan,Qty1,Satuan1,SerialNo1,Merk1,Type1,Model1,Dimensi1,Color1,Produksi1,Kuantitas1,Keterangan1,Price1,Qty2,Satuan2,SerialNo2,Merk2,Type2,Model2,Dimensi2,Color2,Produksi2,Kuantitas2,Keterangan2,Price2,Qty3,Satuan3,SerialNo3,Merk3,Type3,Model3,Dimensi3,Color3,Produksi3,Kuantitas3,Keterangan3,Price3,Qty4,Satuan4,SerialNo4,Merk4,Type4,Model4,Dimensi4,Color4,Produksi4,Kuantitas4,Keterangan4,Price4", 89)
        ' An empty column list skips the parsing loop, and with no count given there is no
        ' padding, so this table is created with zero columns.
        TambahTabel(Me, "frmSched_DataGrid1", "")
        TambahTabel(Me, "tr_order_repair", "noso,nopo,kdsup,nmsup,nmitem,cabang,kdc,ncabang,pkb,berikutnya,ktp,kk,pajak,phone,bpb_order,qty_beli")
        TambahTabel(Me, "TblFreport", "cKode,cKeterangan,Company")
        TambahTabel(Me, "DTMASTER", "IDCabang,GroupName,ItemCode,ItemName,ItemDescription,SellPrice,IsHavingSN,IsActive,ItemSpec1,ItemSpec2,Lastupdate,UpdateBy")
        TambahTabel(Me, "Produk", "Active_st,Catatan,Tgl_report,Tgl_posting1,Tgl_posting2,Name,Note,Distributor,Confirmed")
        TambahTabel(Me, "Rpt_GetAllRpTData", "set_no,div_nm,prod_cd,prod_nm,set_desc,qty,satuan")
        TambahTabel(Me, "Ds_FrmProdukUnitPrint", "vcProdukNm,vnHarga1,vnHarga2,vnHarga3,chVal")
        TambahTabel(Me, "invoicedetail", "Descript,qty,price,Discount,Total,Remarks")
        TambahTabel(Me, "Mastertable", "Uraian,Alamat,Penanggung_JWB,QSold,Qty1,Qty2,ASet,Sales,QPurch,AccCode,PtgCode,Ptg")
    End Sub

    Partial Public Class DtBomDataTable
        Public Sub New()
            MyBase.New()
            ' The parameterless base constructor leaves the name empty, so it is set before
            ' InitClass runs.
            TableName = "DtBom"
            InitClass()
        End Sub

        ''' <summary>
        ''' Rows this table creates, whether through NewRow or a fill, come back as DtBomRow, so
        ''' casting them to DtBomRow succeeds.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DtBomRow(builder)
        End Function
    End Class

    ''' <summary>
    ''' This row adds nothing beyond DataRow, so its values are read by column name or index.
    ''' </summary>
    Public Class DtBomRow
        Inherits Global.System.Data.DataRow
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class
End Class
