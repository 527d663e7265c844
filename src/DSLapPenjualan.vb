''' <summary>
''' Sales report DataSet (plain): the tables the sales and receivable reports fill. KRP2 and KRNum2
''' of DtTable start at 0, since FrmLapSJPrint compares them without writing them.
''' </summary>
Public Class DSLapPenjualan
    Inherits DataSet

    Public Sub New()
        MyBase.New()
        DataSetName = "DSLapPenjualan"
        TambahTabel(Me, "rptCustomer", "fn_pelanggan,PerTglStr,fs_pelanggan_Name,lastPayment,remainSaldo,Amount,AmtRenicong,nt1,nt2,NT3_1,NT3_2,nt4,KindDuration,amount_01_30,amount_31_60,amount_61_90,amount_91_120,amount_121")
        TambahTabel(Me, "DTLapPenjualan", "Pelanggan,noref,trdate,stsown,cdscode,cost,sold,retur,discval1,kons,sisa,tm,trid,instockval,payamount,nm_brg")
        TambahTabel(Me, "DSPenjualan", "PCode,PCodeTmp,PDate,CRef,PTotal")
        TambahTabel(Me, "TDSLapPenjualan", "No,Tgl,Kd_Cust,Kd_Brg,Merk,QPC,QDOS,Sat,HJ,Nota,Disc,Netto,Kode")
        TambahTabel(Me, "TDS", "SPC,SSPC,TDATE,BAmount,Account,CAmount,SREF,BALANCE")
        TambahTabel(Me, "DtTable", "Nota,TGl,IDKons,KodeK,NamaK,Alamat,9:KRNum,Ket,13:Tot,Nmbr,,Kdbr,20:HJqty,HJ,,KRP,Sat,30:Bykrw,35:KRP2=0,KRNum2=0")
    End Sub
End Class
