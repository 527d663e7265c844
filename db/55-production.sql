-- WELTEVIK production: supply material (FrmSM, FrmSMPrint), production results (FrmPH, FrmPHPrint),
-- goods out (FrmKeluar, FrmKeluarPrint). Tables with the columns the forms' code names; a table another
-- file may also create gets its columns through ADD COLUMN IF NOT EXISTS.

-- ---------------------------------------------------------------- FrmSM (supply material)
-- Load: service types (CboLokasi, KodeJs) and the service-location rights row.
CREATE TABLE IF NOT EXISTS jenisservis (
  NamaJenisServis VARCHAR(100) NOT NULL PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS lokasiservis (
  IDUser INT DEFAULT 0
);
-- FTampil1: the SM header (CDbt) and its lines (CDbtJAL).
CREATE TABLE IF NOT EXISTS tbsm (
  notrs VARCHAR(30) NOT NULL,
  cab VARCHAR(30) NOT NULL DEFAULT '',
  tgl DATETIME,
  norangka VARCHAR(50),
  lokasi VARCHAR(50),
  nomesin VARCHAR(50),
  keterangan VARCHAR(200),
  krmok VARCHAR(30),
  PRIMARY KEY (notrs, cab)
);
CREATE TABLE IF NOT EXISTS tbsmdetail (
  notrs VARCHAR(30) NOT NULL,
  cab VARCHAR(30) NOT NULL DEFAULT '',
  kd_brg VARCHAR(30),
  nm_brg VARCHAR(100),
  lokasi VARCHAR(50),
  kremark VARCHAR(200),
  qty DECIMAL(18,2) DEFAULT 0,
  hrg DECIMAL(18,2) DEFAULT 0,
  subtot DECIMAL(18,2) DEFAULT 0,
  `user` VARCHAR(30),
  ppnrp DECIMAL(18,2) DEFAULT 0,
  discrp DECIMAL(18,2) DEFAULT 0,
  dc DECIMAL(18,2) DEFAULT 0
);
-- PSavedBaris: one row per material line (pTrasPenj).
CREATE TABLE IF NOT EXISTS tbsmbahan (
  NoFak INT NOT NULL,
  Lokasi VARCHAR(30),
  Tgl VARCHAR(20),
  Jenis VARCHAR(50),
  Status VARCHAR(10),
  NoBukti VARCHAR(50),
  ProdukId VARCHAR(30),
  Produk VARCHAR(50),
  BahanId VARCHAR(30),
  Bahan VARCHAR(30),
  Satuan VARCHAR(20),
  Gudang VARCHAR(30),
  Qty DECIMAL(18,2) DEFAULT 0,
  Charge VARCHAR(200),
  TglED VARCHAR(20),
  NoBatch VARCHAR(30),
  BahanQty DECIMAL(18,2) DEFAULT 0,
  BahanSat VARCHAR(20),
  BnykNetto DECIMAL(18,2) DEFAULT 0,
  HargaBeli DECIMAL(18,2) DEFAULT 0,
  Periode VARCHAR(10),
  NoTrm VARCHAR(30) DEFAULT '-'
);
-- FTampilProduk (an item by code, or by name for "nabar"; a service for "Jasa").
CREATE TABLE IF NOT EXISTS `04a_m_item` (
  sm_itemcode VARCHAR(30) NOT NULL PRIMARY KEY,
  sm_itemdesc VARCHAR(100),
  Remarks VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS `05a_m_sales` (
  sl_code VARCHAR(30) NOT NULL PRIMARY KEY,
  sl_type VARCHAR(100),
  Remarks VARCHAR(100)
);
-- PUnit and FTampilSPK.
CREATE TABLE IF NOT EXISTS item (
  itemno VARCHAR(30) NOT NULL,
  nmperusahaan VARCHAR(30) NOT NULL DEFAULT '',
  itemunit1 VARCHAR(20),
  itemunit2 VARCHAR(20)
);
ALTER TABLE item ADD COLUMN IF NOT EXISTS itemno VARCHAR(30), ADD COLUMN IF NOT EXISTS nmperusahaan VARCHAR(30),
  ADD COLUMN IF NOT EXISTS itemunit1 VARCHAR(20), ADD COLUMN IF NOT EXISTS itemunit2 VARCHAR(20);
CREATE TABLE IF NOT EXISTS masterspk (
  trno VARCHAR(30) NOT NULL,
  nmperusahaan VARCHAR(30) NOT NULL DEFAULT '',
  trtgl DATETIME,
  custom VARCHAR(100)
);
ALTER TABLE masterspk ADD COLUMN IF NOT EXISTS trno VARCHAR(30), ADD COLUMN IF NOT EXISTS nmperusahaan VARCHAR(30),
  ADD COLUMN IF NOT EXISTS trtgl DATETIME, ADD COLUMN IF NOT EXISTS custom VARCHAR(100);
-- FBrw's browse tables (transaction number cTrn, date dTrn, MR number cltm and the type fields).
CREATE TABLE IF NOT EXISTS tbhso (cTrn VARCHAR(30), dTrn DATETIME, cltm VARCHAR(30), cStb VARCHAR(10) DEFAULT '');
CREATE TABLE IF NOT EXISTS tbhstk (cTrn VARCHAR(30), dTrn DATETIME, cltm VARCHAR(30), cTtp VARCHAR(10), ctlk VARCHAR(20),
  cKdrTtp VARCHAR(20), cKdrtlk VARCHAR(20), cStb VARCHAR(10) DEFAULT '');
CREATE TABLE IF NOT EXISTS tbhstkh (cTrn VARCHAR(30), dTrn DATETIME, cltm VARCHAR(30), cStb VARCHAR(10) DEFAULT '');
CREATE TABLE IF NOT EXISTS tbhstks (cTrn VARCHAR(30), dTrn DATETIME, cStb VARCHAR(10) DEFAULT '');
CREATE TABLE IF NOT EXISTS tbhtks (cTrn VARCHAR(30), dTrn DATETIME, cStb VARCHAR(10) DEFAULT '');
CREATE TABLE IF NOT EXISTS tbhjb (cljb VARCHAR(30), clOutlet VARCHAR(30), ido INT);
-- BeforeRowsDeleted's stock table.
CREATE TABLE IF NOT EXISTS tr_stok_masuk (Kode_Brg VARCHAR(30), Stock DECIMAL(18,2) DEFAULT 0);

-- ---------------------------------------------------------------- FrmSMPrint
-- TGL is the date as a number (yyyyMMdd): CekTanggal reads it with CInt.
CREATE TABLE IF NOT EXISTS TGLKRM (
  TGL INT NOT NULL PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS SM_T (
  TGL INT,
  TGLKRM VARCHAR(20),
  FR1 VARCHAR(50),
  FR2 VARCHAR(50),
  BPB VARCHAR(30),
  NOPO VARCHAR(30),
  NMPO VARCHAR(100),
  KODESUPP VARCHAR(30),
  KODEBRG VARCHAR(30),
  NAMABRG VARCHAR(100),
  UNIT DECIMAL(18,2) DEFAULT 0,
  SATUAN VARCHAR(20),
  ZAT2 DECIMAL(18,2) DEFAULT 0,
  NOBRG VARCHAR(30),
  KET VARCHAR(200),
  TGLIN VARCHAR(20)
);

-- ---------------------------------------------------------------- FrmPH (production results)
-- Load: process types, staff (operators and machines) and the access check.
CREATE TABLE IF NOT EXISTS JNS_PROSESH (cst_code VARCHAR(20) NOT NULL PRIMARY KEY, cst_name VARCHAR(100));
CREATE TABLE IF NOT EXISTS KANEE (cst_code VARCHAR(20) NOT NULL PRIMARY KEY, cst_name VARCHAR(100));
CREATE TABLE IF NOT EXISTS WSTMCH (wstmc_no INT NOT NULL, wstmc_pb_bit VARCHAR(20));
-- FTampil1 (<mDBPrefix><DBName(3)>): header and line columns of a PH.
CREATE TABLE IF NOT EXISTS tbph (
  NoTrans VARCHAR(30) NOT NULL,
  Tgl DATETIME,
  NmBarang VARCHAR(100),
  Nama VARCHAR(100),
  Mesin VARCHAR(30),
  Shift VARCHAR(30),
  NoSPK VARCHAR(30),
  NmMesin VARCHAR(100),
  Operator VARCHAR(100),
  Barang VARCHAR(100),
  Colli VARCHAR(30),
  Total DECIMAL(18,2) DEFAULT 0,
  Jumlah DECIMAL(18,2) DEFAULT 0,
  Reject DECIMAL(18,2) DEFAULT 0,
  Satuan VARCHAR(20),
  Keterangan VARCHAR(200),
  Jam1 VARCHAR(10),
  Jam2 VARCHAR(10),
  JmlTge VARCHAR(10),
  Stoptime DECIMAL(18,2) DEFAULT 0,
  Proses1 VARCHAR(30),
  `No` INT DEFAULT 0,
  Cuci_Mesin DECIMAL(18,2) DEFAULT 0,
  Proses VARCHAR(30)
);
-- FTampilProduk.
CREATE TABLE IF NOT EXISTS msitem (
  kditem VARCHAR(30),
  kode VARCHAR(30),
  kdcust VARCHAR(30),
  nama VARCHAR(100),
  cmd VARCHAR(100)
);
-- FBrw: purchases and their relations.
CREATE TABLE IF NOT EXISTS relasi (Kode_Relasi VARCHAR(30) NOT NULL PRIMARY KEY, Nama_Relasi VARCHAR(100), Alamat VARCHAR(200));
CREATE TABLE IF NOT EXISTS na1 (Kode_NA1 VARCHAR(30) NOT NULL PRIMARY KEY, Keterangan_NA1 VARCHAR(100));
CREATE TABLE IF NOT EXISTS na4 (Kode_NA4 VARCHAR(30) NOT NULL PRIMARY KEY, Keterangan_NA4 VARCHAR(100));
CREATE TABLE IF NOT EXISTS na8 (Kode_NA8 VARCHAR(30) NOT NULL PRIMARY KEY, Keterangan_NA8 VARCHAR(100));
CREATE TABLE IF NOT EXISTS purchase (
  No_Bukti VARCHAR(30) NOT NULL PRIMARY KEY,
  Tgl_Bukti DATETIME,
  Distributor VARCHAR(30),
  Github VARCHAR(30),
  Gudang VARCHAR(30),
  Jabatan VARCHAR(30),
  Hutang DECIMAL(18,2) DEFAULT 0,
  Bayar DECIMAL(18,2) DEFAULT 0,
  Sisa DECIMAL(18,2) DEFAULT 0,
  Sts_Hutang VARCHAR(5) DEFAULT 'No'
);
-- PSavedBaris: header (insert by position), lines, and the SPK's production and stock counters.
CREATE TABLE IF NOT EXISTS ph (
  userupdate VARCHAR(30),
  tglupdate VARCHAR(20),
  cabang VARCHAR(30) NOT NULL,
  nomor INT NOT NULL,
  tanggal VARCHAR(10),
  jenis VARCHAR(50),
  spk INT DEFAULT 0,
  proses VARCHAR(50),
  lokasi1 VARCHAR(50),
  lokasi2 VARCHAR(50),
  mesin VARCHAR(100),
  operator VARCHAR(100),
  produk VARCHAR(100),
  colli VARCHAR(30),
  total DECIMAL(18,2) DEFAULT 0,
  bagus DECIMAL(18,2) DEFAULT 0,
  reject DECIMAL(18,2) DEFAULT 0,
  stdunit VARCHAR(20),
  j1 VARCHAR(10),
  j2 VARCHAR(10),
  jt VARCHAR(10),
  js VARCHAR(10),
  keterangan VARCHAR(200),
  PRIMARY KEY (cabang, nomor)
);
CREATE TABLE IF NOT EXISTS phdetail (
  userupdate VARCHAR(30),
  tgl_update VARCHAR(20),
  cabang VARCHAR(30) NOT NULL,
  nomor VARCHAR(30) NOT NULL,
  kode VARCHAR(30),
  nama VARCHAR(100),
  qty DECIMAL(18,2) DEFAULT 0,
  colli VARCHAR(30),
  konversi DECIMAL(18,4) DEFAULT 0,
  stdunit VARCHAR(20),
  harga DECIMAL(18,2) DEFAULT 0,
  urut INT DEFAULT 0,
  urutan INT DEFAULT 0
);
CREATE TABLE IF NOT EXISTS produksi (
  userupdate VARCHAR(30), tglupdate VARCHAR(20), cabang VARCHAR(30), nomor INT, proses VARCHAR(50),
  qty DECIMAL(18,2) DEFAULT 0, reject DECIMAL(18,2) DEFAULT 0
);
ALTER TABLE produksi ADD COLUMN IF NOT EXISTS userupdate VARCHAR(30), ADD COLUMN IF NOT EXISTS tglupdate VARCHAR(20),
  ADD COLUMN IF NOT EXISTS cabang VARCHAR(30), ADD COLUMN IF NOT EXISTS nomor INT, ADD COLUMN IF NOT EXISTS proses VARCHAR(50),
  ADD COLUMN IF NOT EXISTS qty DECIMAL(18,2) DEFAULT 0, ADD COLUMN IF NOT EXISTS reject DECIMAL(18,2) DEFAULT 0;
CREATE TABLE IF NOT EXISTS stok (
  userupdate VARCHAR(30), tglupdate VARCHAR(20), cabang VARCHAR(30), nomor INT, kode VARCHAR(30), stok DECIMAL(18,2) DEFAULT 0
);
ALTER TABLE stok ADD COLUMN IF NOT EXISTS userupdate VARCHAR(30), ADD COLUMN IF NOT EXISTS tglupdate VARCHAR(20),
  ADD COLUMN IF NOT EXISTS cabang VARCHAR(30), ADD COLUMN IF NOT EXISTS nomor INT, ADD COLUMN IF NOT EXISTS kode VARCHAR(30),
  ADD COLUMN IF NOT EXISTS stok DECIMAL(18,2) DEFAULT 0;
CREATE TABLE IF NOT EXISTS stokjadi (
  userupdate VARCHAR(30), tglupdate VARCHAR(20), cabang VARCHAR(30), nomor INT, kode VARCHAR(30), nama VARCHAR(100),
  qty DECIMAL(18,2) DEFAULT 0
);
-- BeforeRowsDeleted: production lines and, for "tegang", the cash/bank lines.
CREATE TABLE IF NOT EXISTS IProduksiD (Produksi VARCHAR(30), NoProduksi INT, Baris INT);
CREATE TABLE IF NOT EXISTS if_TrKasBank (KodeTrans VARCHAR(30), NoTransaksi VARCHAR(30), NoBPrg VARCHAR(30), Produksi VARCHAR(30),
  NoSPK INT, KodeBayar VARCHAR(30));
CREATE TABLE IF NOT EXISTS if_TrKasBankD (KodeTrans VARCHAR(30), NoTransaksi VARCHAR(30), Jumlah DECIMAL(18,2) DEFAULT 0,
  Produksi VARCHAR(30), NoSPK INT, KodeBayar VARCHAR(30), Seri VARCHAR(30));
-- PUnit and FTampilSPK.
CREATE TABLE IF NOT EXISTS produk2 (kdpro1 VARCHAR(30), kdpro2 VARCHAR(30), kdsat VARCHAR(20));
CREATE TABLE IF NOT EXISTS table1 (
  trno VARCHAR(30), rdno VARCHAR(50), stdsa VARCHAR(100), kdpro3 VARCHAR(100), hrgsa VARCHAR(30), ketdt2 VARCHAR(20),
  qtkg DECIMAL(18,2) DEFAULT 0
);

-- ---------------------------------------------------------------- FrmPHPrint
CREATE TABLE IF NOT EXISTS FPenerimaanLg (
  No_Terima VARCHAR(30) NOT NULL PRIMARY KEY,
  Tgl_Terima VARCHAR(20),
  NmBrg VARCHAR(100),
  Berat DECIMAL(18,3) DEFAULT 0,
  Kd_UP VARCHAR(30),
  Kd_Str VARCHAR(30),
  Kd_Pst VARCHAR(30),
  Kd_Dir VARCHAR(30),
  NmVA VARCHAR(100),
  Ctt1 VARCHAR(200),
  Ctt2 VARCHAR(200),
  KetVA VARCHAR(200),
  KdMsk VARCHAR(30),
  KdAkunH VARCHAR(30),
  KonversiA DECIMAL(18,4),
  KdLaku VARCHAR(30),
  TypeLaku VARCHAR(30),
  KomType VARCHAR(30),
  KdAsal VARCHAR(30),
  UserID VARCHAR(30),
  Tgl_Proses VARCHAR(20),
  Ctt_Proses VARCHAR(200)
);

-- ---------------------------------------------------------------- FrmKeluar (goods out)
-- Load: destinations (mp_eksternal<db_name>, db_name empty) and the stock-count check.
CREATE TABLE IF NOT EXISTS mp_eksternal (e_id VARCHAR(20) NOT NULL PRIMARY KEY, Ke VARCHAR(100));
CREATE TABLE IF NOT EXISTS tr_m_fisik (e_id VARCHAR(20), no_reff VARCHAR(30), nm_id INT DEFAULT 0, flag TINYINT DEFAULT 0);
-- FTampil1 (<mutasi> and <mutasi>_ok; <asesor> is its first column).
CREATE TABLE IF NOT EXISTS mutasi (
  trno VARCHAR(30) NOT NULL, asesor VARCHAR(50), INPUTUSER VARCHAR(10), tgl_trkeluar DATETIME, koreksi VARCHAR(30),
  ket VARCHAR(200), no1 VARCHAR(30), jkeluar VARCHAR(30), no2 VARCHAR(30), `path` VARCHAR(50), keke VARCHAR(30), ke1 VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS mutasi_ok LIKE mutasi;
-- The item master the grid's browse SQL and the price procedures read.
CREATE TABLE IF NOT EXISTS data_barang (
  FvcKode VARCHAR(30) NOT NULL PRIMARY KEY,
  FvcNama VARCHAR(100),
  Flart VARCHAR(5) DEFAULT '0',
  Fvctipe VARCHAR(5) DEFAULT '0',
  Fvcnamasort VARCHAR(100),
  fnomor VARCHAR(30),
  fvchnama VARCHAR(100),
  fvchtipe VARCHAR(30),
  fintkunci INT DEFAULT 0,
  fintukuran INT DEFAULT 0,
  fintkubik INT DEFAULT 0,
  fvchsatuan VARCHAR(20),
  fvchket VARCHAR(200),
  fistok DECIMAL(18,2) DEFAULT 0,
  KdBara VARCHAR(30),
  harga DECIMAL(18,2) DEFAULT 0,
  discpersen DECIMAL(9,2) DEFAULT 0
);
-- FTampilProduk: the item's price and discount; strjns "LO" takes the first, other kinds the second.
DROP PROCEDURE IF EXISTS SP_1TrProdukPilih;
DROP PROCEDURE IF EXISTS SP_1TrProdukPilih7BukanLO;
DELIMITER //
CREATE PROCEDURE SP_1TrProdukPilih(IN stritem VARCHAR(30), IN strjns VARCHAR(30), IN ths VARCHAR(10))
BEGIN
  SELECT harga AS Harga, discpersen AS DiscPersen FROM data_barang WHERE FvcKode = stritem;
END //
CREATE PROCEDURE SP_1TrProdukPilih7BukanLO(IN stritem VARCHAR(30), IN strjns VARCHAR(30), IN ths VARCHAR(10))
BEGIN
  SELECT harga AS Harga, 0 AS DiscPersen FROM data_barang WHERE FvcKode = stritem;
END //
DELIMITER ;
-- FBrw's browse tables.
CREATE TABLE IF NOT EXISTS belanja (
  no_faktur VARCHAR(30) NOT NULL PRIMARY KEY, tgl_faktur DATETIME, tgl_terima DATETIME, Durasi_hari INT, jatuh_tempo DATETIME,
  umur INT, saldo_hari INT, Supplier VARCHAR(100), Total_belanja DECIMAL(18,2), Total_bayar DECIMAL(18,2), Selisih DECIMAL(18,2),
  status VARCHAR(10), tgl_bayar DATETIME, Jenis_bayar VARCHAR(30), No_bg VARCHAR(30), KodeBarang VARCHAR(30), NamaBarang VARCHAR(100),
  Stock DECIMAL(18,2), subtotal DECIMAL(18,2), nopo2 VARCHAR(30), statustransaksi VARCHAR(10), kodesupplier VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS bukabln (
  KodeBarang VARCHAR(30), NamaBarang VARCHAR(100), Stock DECIMAL(18,2), Satuan VARCHAR(20), kel VARCHAR(30), Status VARCHAR(10),
  GudangBuka VARCHAR(30), bln_Stok VARCHAR(10)
);
CREATE TABLE IF NOT EXISTS tbsupplier (supplierid VARCHAR(30) NOT NULL PRIMARY KEY, namasupplier VARCHAR(100));
CREATE TABLE IF NOT EXISTS tbpo (nopo VARCHAR(30));
ALTER TABLE tbpo ADD COLUMN IF NOT EXISTS nopo VARCHAR(30), ADD COLUMN IF NOT EXISTS TglPO DATETIME,
  ADD COLUMN IF NOT EXISTS kodesupplier VARCHAR(30), ADD COLUMN IF NOT EXISTS totalpo DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS statuspo VARCHAR(10), ADD COLUMN IF NOT EXISTS statustransaksi VARCHAR(10),
  ADD COLUMN IF NOT EXISTS kodebarang VARCHAR(30), ADD COLUMN IF NOT EXISTS PPN DECIMAL(18,2), ADD COLUMN IF NOT EXISTS DISC DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS CASH DECIMAL(18,2), ADD COLUMN IF NOT EXISTS KREDIT DECIMAL(18,2), ADD COLUMN IF NOT EXISTS ADMINBANK DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS PELUNASAN DECIMAL(18,2), ADD COLUMN IF NOT EXISTS KWEXPORT DECIMAL(18,2), ADD COLUMN IF NOT EXISTS KWLOKAL DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS DANAMITRA DECIMAL(18,2), ADD COLUMN IF NOT EXISTS DISCTAMBAHAN DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS bayar1 DECIMAL(18,2), ADD COLUMN IF NOT EXISTS bayar2 DECIMAL(18,2), ADD COLUMN IF NOT EXISTS bayar3 DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS bayar3n DECIMAL(18,2), ADD COLUMN IF NOT EXISTS dp1 DECIMAL(18,2), ADD COLUMN IF NOT EXISTS totaldp1 DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS totaldp2 DECIMAL(18,2), ADD COLUMN IF NOT EXISTS dpakhir DECIMAL(18,2), ADD COLUMN IF NOT EXISTS click1 INT,
  ADD COLUMN IF NOT EXISTS toleransi DECIMAL(18,2),
  ADD COLUMN IF NOT EXISTS usr_upd VARCHAR(30), ADD COLUMN IF NOT EXISTS pc_upd VARCHAR(50), ADD COLUMN IF NOT EXISTS cus VARCHAR(30),
  ADD COLUMN IF NOT EXISTS nohead INT, ADD COLUMN IF NOT EXISTS part VARCHAR(30),
  ADD COLUMN IF NOT EXISTS qtykeluar DECIMAL(18,2) DEFAULT 0, ADD COLUMN IF NOT EXISTS qtyretur DECIMAL(18,2) DEFAULT 0;
-- subSimpan: header and lines of a goods-out document and its procedures.
CREATE TABLE IF NOT EXISTS tbkmstr (
  kd_trans VARCHAR(10) NOT NULL, kode INT NOT NULL, tgl DATE, jenis VARCHAR(50), noref INT DEFAULT 0, tabel VARCHAR(30),
  periode VARCHAR(20), cabang VARCHAR(200), nopo INT DEFAULT 0, PRIMARY KEY (kd_trans, kode)
);
CREATE TABLE IF NOT EXISTS tbkdtl (
  kd_trans VARCHAR(10) NOT NULL, kode INT NOT NULL, baris INT DEFAULT 0, kd_brg VARCHAR(30), trans VARCHAR(30), satuan VARCHAR(20),
  qty DECIMAL(18,2) DEFAULT 0, hrg_beli VARCHAR(30), hrg DECIMAL(18,2) DEFAULT 0, hrg_jual VARCHAR(30), qty_lama DECIMAL(18,2) DEFAULT 0,
  disc DECIMAL(18,2) DEFAULT 0, ppn DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS tbKeluar (kode VARCHAR(30), id_surat INT, id_brg INT);
CREATE TABLE IF NOT EXISTS tbStok (tgl_ubah DATETIME, user_ubah VARCHAR(30), lokasi VARCHAR(30), jml_keluar DECIMAL(18,2) DEFAULT 0,
  kode VARCHAR(30), id_surat INT, id_brg VARCHAR(30));
CREATE TABLE IF NOT EXISTS tbPODt (tgl_ubah DATETIME, user_ubah VARCHAR(30), lokasi VARCHAR(30), jml_keluar DECIMAL(18,2) DEFAULT 0,
  kode VARCHAR(30), id_surat INT, no_po VARCHAR(30));
DROP PROCEDURE IF EXISTS spKeluar_Del;
DROP PROCEDURE IF EXISTS spKeluar_DtlDel;
DROP PROCEDURE IF EXISTS spStok_Upd;
DROP PROCEDURE IF EXISTS sptb_Dtl_Addnew;
DELIMITER //
-- Deletes a document's header (spKeluar_Del) and its lines (spKeluar_DtlDel).
CREATE PROCEDURE spKeluar_Del(IN p_kdtrans VARCHAR(10), IN p_kode INT)
BEGIN
  DELETE FROM tbkmstr WHERE kd_trans = p_kdtrans AND kode = p_kode;
END //
CREATE PROCEDURE spKeluar_DtlDel(IN p_kdtrans VARCHAR(10), IN p_kode INT)
BEGIN
  DELETE FROM tbkdtl WHERE kd_trans = p_kdtrans AND kode = p_kode;
END //
-- Adds p_qty (signed) to the quantity gone out of the stock row of document p_kode and item p_brg.
CREATE PROCEDURE spStok_Upd(IN p_qty DECIMAL(18,2), IN p_kdtrans VARCHAR(10), IN p_kode INT, IN p_brg VARCHAR(30))
BEGIN
  UPDATE tbStok SET jml_keluar = jml_keluar + p_qty WHERE kode = p_kdtrans AND id_surat = p_kode AND id_brg = p_brg;
END //
-- Inserts the lines packed as "@db||prefix||kd_trans||kode||kd_brg||trans||satuan||qty||hrg_beli||hrg||hrg_jual||qty_lama||disc||ppn||baris@",
-- several joined by "<".
CREATE PROCEDURE sptb_Dtl_Addnew(IN p_data TEXT)
BEGIN
  DECLARE v_rest TEXT DEFAULT p_data;
  DECLARE v_rec TEXT;
  WHILE v_rest IS NOT NULL AND v_rest <> '' DO
    SET v_rec = SUBSTRING_INDEX(v_rest, '<', 1);
    SET v_rest = IF(LOCATE('<', v_rest) > 0, SUBSTRING(v_rest, LOCATE('<', v_rest) + 1), '');
    SET v_rec = TRIM(BOTH '@' FROM v_rec);
    IF v_rec <> '' THEN
      INSERT INTO tbkdtl (kd_trans, kode, kd_brg, trans, satuan, qty, hrg_beli, hrg, hrg_jual, qty_lama, disc, ppn, baris)
      VALUES (SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 3), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 4), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 5), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 6), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 7), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 8), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 9), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 10), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 11), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 12), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 13), '||', -1),
              SUBSTRING_INDEX(SUBSTRING_INDEX(v_rec, '||', 14), '||', -1),
              SUBSTRING_INDEX(v_rec, '||', -1));
    END IF;
  END WHILE;
END //
DELIMITER ;
-- PSavedBaris: the goods-out header and lines, and the request and PO quantities they draw on.
CREATE TABLE IF NOT EXISTS tbkeluarhead (
  usr_upd VARCHAR(30), pc_upd VARCHAR(50), cus VARCHAR(30) NOT NULL, nohead INT NOT NULL, tgl VARCHAR(20), jenis VARCHAR(50),
  noref INT DEFAULT 0, tujuan VARCHAR(30), kode VARCHAR(30), ket VARCHAR(200), nopo INT DEFAULT 0, PRIMARY KEY (cus, nohead)
);
CREATE TABLE IF NOT EXISTS tbkeluardetail (
  idx INT NOT NULL AUTO_INCREMENT PRIMARY KEY, usr_upd VARCHAR(30), pc_upd VARCHAR(50), cus VARCHAR(30), nohead VARCHAR(30),
  gudang VARCHAR(30), nosup VARCHAR(30), part VARCHAR(30), qty DECIMAL(18,2) DEFAULT 0, rak VARCHAR(30), qtyk DECIMAL(18,2) DEFAULT 0,
  bin VARCHAR(30), stok DECIMAL(18,2) DEFAULT 0, stokawal DECIMAL(18,2) DEFAULT 0, harga DECIMAL(18,2) DEFAULT 0, nosih VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS tbpermintaan (
  usr_upd VARCHAR(30), pc_upd VARCHAR(50), cus VARCHAR(30), nohead INT, idx VARCHAR(30),
  qtykeluar DECIMAL(18,2) DEFAULT 0, qtyretur DECIMAL(18,2) DEFAULT 0
);
-- PUnit.
CREATE TABLE IF NOT EXISTS tabel_unit (kdproduk VARCHAR(30), nmsatuan VARCHAR(20));
-- FTampilPO: sales and purchase documents and their lines (kao = the order number, app = approved).
CREATE TABLE IF NOT EXISTS jual (trno VARCHAR(30));
ALTER TABLE jual ADD COLUMN IF NOT EXISTS trno VARCHAR(30), ADD COLUMN IF NOT EXISTS tgl DATETIME,
  ADD COLUMN IF NOT EXISTS sup VARCHAR(30), ADD COLUMN IF NOT EXISTS app VARCHAR(5);
CREATE TABLE IF NOT EXISTS jualdt (trno VARCHAR(30));
ALTER TABLE jualdt ADD COLUMN IF NOT EXISTS trno VARCHAR(30), ADD COLUMN IF NOT EXISTS vno VARCHAR(30),
  ADD COLUMN IF NOT EXISTS kobar VARCHAR(30), ADD COLUMN IF NOT EXISTS barang VARCHAR(100), ADD COLUMN IF NOT EXISTS banyak DECIMAL(18,2) DEFAULT 0,
  ADD COLUMN IF NOT EXISTS unit VARCHAR(20), ADD COLUMN IF NOT EXISTS keket VARCHAR(200), ADD COLUMN IF NOT EXISTS kepel VARCHAR(30),
  ADD COLUMN IF NOT EXISTS faktor DECIMAL(18,4) DEFAULT 1, ADD COLUMN IF NOT EXISTS unitasli VARCHAR(20),
  ADD COLUMN IF NOT EXISTS kao VARCHAR(30);
CREATE TABLE IF NOT EXISTS beli (trno VARCHAR(30));
ALTER TABLE beli ADD COLUMN IF NOT EXISTS trno VARCHAR(30), ADD COLUMN IF NOT EXISTS tgl DATETIME,
  ADD COLUMN IF NOT EXISTS prs VARCHAR(30), ADD COLUMN IF NOT EXISTS app VARCHAR(5);
CREATE TABLE IF NOT EXISTS belidt (trno VARCHAR(30));
ALTER TABLE belidt ADD COLUMN IF NOT EXISTS trno VARCHAR(30), ADD COLUMN IF NOT EXISTS vno VARCHAR(30),
  ADD COLUMN IF NOT EXISTS kobar VARCHAR(30), ADD COLUMN IF NOT EXISTS barang VARCHAR(100), ADD COLUMN IF NOT EXISTS banyak DECIMAL(18,2) DEFAULT 0,
  ADD COLUMN IF NOT EXISTS unit VARCHAR(20), ADD COLUMN IF NOT EXISTS keket VARCHAR(200), ADD COLUMN IF NOT EXISTS kepel VARCHAR(30),
  ADD COLUMN IF NOT EXISTS faktor DECIMAL(18,4) DEFAULT 1, ADD COLUMN IF NOT EXISTS unitasli VARCHAR(20),
  ADD COLUMN IF NOT EXISTS kao VARCHAR(30);

-- ---------------------------------------------------------------- FrmKeluarPrint
CREATE TABLE IF NOT EXISTS barangkeluar (idkeluar INT NOT NULL PRIMARY KEY);
CREATE TABLE IF NOT EXISTS barangkeluark (idkeluark INT NOT NULL);
ALTER TABLE barangkeluark ADD COLUMN IF NOT EXISTS idbarang VARCHAR(30), ADD COLUMN IF NOT EXISTS idbarangm INT,
  ADD COLUMN IF NOT EXISTS idbarangt INT, ADD COLUMN IF NOT EXISTS idbarangk INT,
  ADD COLUMN IF NOT EXISTS hargasatuank DECIMAL(18,2) DEFAULT 0, ADD COLUMN IF NOT EXISTS jumlahk DECIMAL(18,2) DEFAULT 0,
  ADD COLUMN IF NOT EXISTS ketk VARCHAR(200);
CREATE TABLE IF NOT EXISTS barang (idbarang VARCHAR(30) NOT NULL PRIMARY KEY);
ALTER TABLE barang ADD COLUMN IF NOT EXISTS namabarang VARCHAR(100), ADD COLUMN IF NOT EXISTS idsatuani INT,
  ADD COLUMN IF NOT EXISTS hargabel DECIMAL(18,2) DEFAULT 0, ADD COLUMN IF NOT EXISTS hargala DECIMAL(18,2) DEFAULT 0;
CREATE TABLE IF NOT EXISTS satuanitem (idsatuani INT NOT NULL PRIMARY KEY);
ALTER TABLE satuanitem ADD COLUMN IF NOT EXISTS kodei VARCHAR(20), ADD COLUMN IF NOT EXISTS namasi VARCHAR(50);
CREATE TABLE IF NOT EXISTS barangmasuk (idbarangm INT NOT NULL PRIMARY KEY);
ALTER TABLE barangmasuk ADD COLUMN IF NOT EXISTS tanggalm DATETIME, ADD COLUMN IF NOT EXISTS idsup VARCHAR(30);
CREATE TABLE IF NOT EXISTS supplier (idsup VARCHAR(30));
ALTER TABLE supplier ADD COLUMN IF NOT EXISTS idsup VARCHAR(30), ADD COLUMN IF NOT EXISTS namasup VARCHAR(100);
CREATE TABLE IF NOT EXISTS barangtrans (idbarangt INT NOT NULL PRIMARY KEY);
ALTER TABLE barangtrans ADD COLUMN IF NOT EXISTS tanggalt DATETIME, ADD COLUMN IF NOT EXISTS idsupir VARCHAR(30),
  ADD COLUMN IF NOT EXISTS idsupirkirim INT;
CREATE TABLE IF NOT EXISTS supirkirim (idsupirkirim INT NOT NULL PRIMARY KEY);
