''' <summary>
''' Warehouse report DataSet (plain): the tables FrmKeluarPrint and FrmMskPrint fill.
''' </summary>
Public Class DSWH
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        DataSetName = "DSWH"
        TambahTabel(Me, "V_Laporan", "kdbeli,kdbarang,namabarang,Ket,keter,Pemb,satuan,hj,sup,kdpemb,tgl,jml,harga")
        TambahTabel(Me, "DatReq", "reqfmnoID,reqfrmtgl,barnama,reqfmjml,barberhgn,barminsto,reqfrmjualdr,reqfrmkemperun,reqfrmhrgakh,barmaksto,supnama,reqhrgbeli,barsatkode,reqfrmharga,reqketerangan")
    End Sub
End Class
