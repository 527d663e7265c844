-- WELTEVIK sales invoices, their payments, receipts and sample orders (FrmFaktur, FrmPerlunasanFaktur,
-- FrmTT, FrmSample and their print forms). The tables and columns the forms name in plain text, and the
-- procedures they call.

-- FrmFaktur ----------------------------------------------------------------------------------------
-- Branches listed in the customer pick (Load), and the head-office setup row (lm >= 2 hides saving).
CREATE TABLE IF NOT EXISTS kpgcabang (
  kdcabang VARCHAR(10) NOT NULL PRIMARY KEY,
  nmcabang VARCHAR(100),
  stp INT DEFAULT 1
);
CREATE TABLE IF NOT EXISTS kpgsetup (
  lm INT DEFAULT 1
);

-- The invoice (SimpanA): header ks01, lines ks011, and the stock rows st13/st14 its quantities move.
CREATE TABLE IF NOT EXISTS ks01 (
  kode VARCHAR(10) NOT NULL,
  nomor INT NOT NULL,
  tgl DATE,
  nobukti VARCHAR(30),
  ket VARCHAR(200),
  kdcus VARCHAR(30),
  nmcus VARCHAR(100),
  diskon DECIMAL(18,2) DEFAULT 0,
  diskona DECIMAL(18,2) DEFAULT 0,
  rph DECIMAL(18,2) DEFAULT 0,
  kons INT DEFAULT 0,
  uidbuat VARCHAR(30),
  tglbuat DATETIME,
  uidubah VARCHAR(30),
  tglubah DATETIME,
  PRIMARY KEY (kode, nomor)
);
CREATE TABLE IF NOT EXISTS ks011 (
  kode VARCHAR(10) NOT NULL,
  nomor INT NOT NULL,
  nourut INT NOT NULL,
  tglp DATE,
  viewnet DECIMAL(18,2) DEFAULT 0,
  idbrg VARCHAR(30),
  qty DECIMAL(18,2) DEFAULT 0,
  selisih DECIMAL(18,2) DEFAULT 0,
  sn VARCHAR(60),
  tglt DATE,
  kons INT DEFAULT 0,
  mt INT DEFAULT 0,
  uidbuat VARCHAR(30),
  tglbuat DATETIME,
  PRIMARY KEY (kode, nomor, nourut)
);
CREATE TABLE IF NOT EXISTS st13 (
  kode VARCHAR(10) NOT NULL,
  s0 VARCHAR(30) NOT NULL,
  qty DECIMAL(18,2) DEFAULT 0,
  uidubah VARCHAR(30),
  tglubah DATETIME,
  PRIMARY KEY (kode, s0)
);
CREATE TABLE IF NOT EXISTS st14 LIKE st13;

-- The delivery orders a customer's invoice is made from (FTampilSJ, bacafaktur_new): one row each,
-- with the columns the form reads; difaktur marks the ones already invoiced.
CREATE TABLE IF NOT EXISTS dofaktur (
  nolink VARCHAR(30) NOT NULL PRIMARY KEY,
  kdcus VARCHAR(30),
  kdcabang VARCHAR(10),
  Tanggal DATE,
  Netto DECIMAL(18,2) DEFAULT 0,
  DPP DECIMAL(18,2) DEFAULT 0,
  `S/N` VARCHAR(60),
  Supplier VARCHAR(100),
  khusus VARCHAR(100),
  Tempo INT DEFAULT 0,
  Tgl_Retur VARCHAR(20),
  KodeS VARCHAR(30),
  dOrder DECIMAL(18,2) DEFAULT 0,
  PPN DECIMAL(18,2) DEFAULT 0,
  difaktur INT DEFAULT 0
);
DROP PROCEDURE IF EXISTS bacafaktur_new;
CREATE PROCEDURE bacafaktur_new(IN cus VARCHAR(30), IN cbg VARCHAR(10), IN sudah INT)
  SELECT nolink, Tanggal, Netto, DPP, `S/N`, Supplier, khusus, Tempo, Tgl_Retur, KodeS, dOrder, PPN
    FROM dofaktur
   WHERE dofaktur.kdcus = cus AND dofaktur.kdcabang LIKE CONCAT('%', cbg) AND dofaktur.difaktur = sudah
   ORDER BY Tgl_Retur, nolink;

-- The customer browse of FrmFaktur.FBrw ("kdcus").
CREATE TABLE IF NOT EXISTS mscustomer (
  Kode VARCHAR(30),
  Nama VARCHAR(100),
  Alamat VARCHAR(200),
  KodePos VARCHAR(10),
  Kota VARCHAR(100),
  Telepon VARCHAR(50),
  Propinsi VARCHAR(100),
  Email VARCHAR(100),
  NPWP VARCHAR(30),
  alamatnpwp VARCHAR(200)
);
CREATE TABLE IF NOT EXISTS mscustomercabang (
  KodeC VARCHAR(30) NOT NULL PRIMARY KEY,
  `TOP` INT DEFAULT 0
);

-- FrmFakturPrint -----------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS tx_jual (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  tx_data VARCHAR(20),
  tx_tanggal DATE,
  nu_hari DECIMAL(18,2) NOT NULL DEFAULT 0,
  nu_up DECIMAL(18,2) NOT NULL DEFAULT 0,
  nu_diskon_plus DECIMAL(18,2) NOT NULL DEFAULT 0,
  nu_ppn DECIMAL(18,2) NOT NULL DEFAULT 0,
  nu_diskon_min DECIMAL(18,2) NOT NULL DEFAULT 0,
  nu_up_hari DECIMAL(18,2) NOT NULL DEFAULT 0,
  nu_jmh DECIMAL(18,2) NOT NULL DEFAULT 0,
  nu_terima DECIMAL(18,2) NOT NULL DEFAULT 0,
  tx_catatan VARCHAR(200),
  kd_cs VARCHAR(30),
  kd_ks VARCHAR(30),
  kd_jsk VARCHAR(30),
  kd_brg VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS ms_customer (
  kd_customer VARCHAR(30) NOT NULL PRIMARY KEY,
  nm_customer VARCHAR(100),
  tx_alamat VARCHAR(200)
);
CREATE TABLE IF NOT EXISTS ms_karyawan (
  kd_karyawan VARCHAR(30) NOT NULL PRIMARY KEY,
  nm_karyawan VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS ms_jasa_kirim (
  kd_jsk VARCHAR(30) NOT NULL PRIMARY KEY,
  nm_jsk_1 VARCHAR(100),
  nm_jsk_2 VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS ms_barang (
  kd_brg VARCHAR(30) NOT NULL PRIMARY KEY,
  kd_merek VARCHAR(30),
  kd_jenis VARCHAR(30),
  kd_tipe VARCHAR(30),
  kd_panjang VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS ms_merek (
  kd_merek VARCHAR(30) NOT NULL PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS ms_jenis (
  kd_jenis VARCHAR(30) NOT NULL PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS ms_tipe (
  kd_tipe VARCHAR(30) NOT NULL PRIMARY KEY,
  nm_tipe VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS ms_panjang (
  kd_panjang VARCHAR(30) NOT NULL PRIMARY KEY,
  nm_panjang VARCHAR(30)
);

-- FrmPerlunasanFaktur ------------------------------------------------------------------------------
-- Customers owing (Load): open sales orders joined to the customer list.
CREATE TABLE IF NOT EXISTS th_jualso (
  Jso_no VARCHAR(30) NOT NULL PRIMARY KEY,
  Jso_custcode VARCHAR(30),
  Jso_balance DECIMAL(18,2) DEFAULT 0,
  Jso_paydate DATE
);
CREATE TABLE IF NOT EXISTS customer (
  cus_code VARCHAR(30)
);
ALTER TABLE customer
  ADD COLUMN IF NOT EXISTS cus_code VARCHAR(30),
  ADD COLUMN IF NOT EXISTS cus_name VARCHAR(100),
  ADD COLUMN IF NOT EXISTS kode_cs VARCHAR(30),
  ADD COLUMN IF NOT EXISTS kd_slsman VARCHAR(30),
  ADD COLUMN IF NOT EXISTS deleted INT DEFAULT 0;
CREATE TABLE IF NOT EXISTS posisigrp (
  posisi VARCHAR(30),
  idxgrp INT DEFAULT 0
);

-- A customer's open sales invoices (FTampil1) and their discount lines.
CREATE TABLE IF NOT EXISTS bayar_hutang_penjualan (
  no_faktur VARCHAR(30) NOT NULL PRIMARY KEY,
  no_sales VARCHAR(30),
  tgl DATE,
  tgl_post DATETIME,
  faktur VARCHAR(30),
  dk VARCHAR(5),
  sudah_rekon INT,
  jam VARCHAR(10),
  pcs DECIMAL(18,2) DEFAULT 0,
  gross DECIMAL(18,2) NOT NULL DEFAULT 0,
  disc_tot DECIMAL(18,2) NOT NULL DEFAULT 0,
  disc_rp DECIMAL(18,2) DEFAULT 0,
  disc1 DECIMAL(18,2) DEFAULT 0,
  disc2 DECIMAL(18,2) DEFAULT 0,
  disc3 DECIMAL(18,2) DEFAULT 0,
  hpp DECIMAL(18,2) DEFAULT 0,
  rp_promo DECIMAL(18,2) DEFAULT 0,
  potongan DECIMAL(18,2) DEFAULT 0,
  netto DECIMAL(18,2) DEFAULT 0,
  rp_lain DECIMAL(18,2) DEFAULT 0,
  tot_rp_pot DECIMAL(18,2) DEFAULT 0,
  deleted VARCHAR(1) DEFAULT '0',
  kd_cs VARCHAR(30),
  flag_tutup VARCHAR(1) DEFAULT '0'
);
CREATE TABLE IF NOT EXISTS bayar_hutang_penjualan_detail (
  no_faktur VARCHAR(30) NOT NULL,
  kd_pot VARCHAR(30),
  deleted INT DEFAULT 0
);

-- The payment (simpan_data, FTampil0): cash book header and lines, the bank book, the receivables.
CREATE TABLE IF NOT EXISTS bukakecb (
  Kanwil VARCHAR(10),
  Cabang VARCHAR(10),
  Kode VARCHAR(10) NOT NULL,
  Nomor INT NOT NULL,
  Tgl DATE,
  Jumlah DECIMAL(18,2) DEFAULT 0,
  Keterangan VARCHAR(200),
  Customer VARCHAR(30),
  Coret VARCHAR(1) DEFAULT 'N',
  PRIMARY KEY (Kode, Nomor)
);
CREATE TABLE IF NOT EXISTS bukakecbdtl (
  Kanwil VARCHAR(10),
  Cabang VARCHAR(10),
  Kode VARCHAR(10) NOT NULL,
  Nomor INT NOT NULL,
  Urut INT NOT NULL AUTO_INCREMENT,
  Jumlah DECIMAL(18,2) DEFAULT 0,
  Kurs INT DEFAULT 0,
  TglNota DATE,
  NomorNota INT,
  Coret VARCHAR(1) DEFAULT 'N',
  PRIMARY KEY (Urut)
);
CREATE TABLE IF NOT EXISTS bukabank (
  Kode VARCHAR(10) NOT NULL,
  Nomor INT NOT NULL,
  Coret VARCHAR(1) DEFAULT 'N',
  PRIMARY KEY (Kode, Nomor)
);
CREATE TABLE IF NOT EXISTS piutang (
  Kode VARCHAR(10)
);
ALTER TABLE piutang
  ADD COLUMN IF NOT EXISTS Kode VARCHAR(10),
  ADD COLUMN IF NOT EXISTS Nomor INT,
  ADD COLUMN IF NOT EXISTS Kanwil VARCHAR(10),
  ADD COLUMN IF NOT EXISTS Bayar DECIMAL(18,2) DEFAULT 0;

-- FrmPerlunasanFakturPrint -------------------------------------------------------------------------
-- MSCUSTOMER is FrmFaktur's mscustomer (table names ignore case): its own columns are added.
CREATE TABLE IF NOT EXISTS TRNPENJUALAN (
  fnojual VARCHAR(20) NOT NULL PRIMARY KEY,
  fpkp VARCHAR(30),
  nilai DECIMAL(18,2) DEFAULT 0,
  fketjual VARCHAR(200),
  file VARCHAR(100),
  fdetjual VARCHAR(200),
  fbrgjadi VARCHAR(30),
  fcustomer VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS MSTRANS (
  ftrans VARCHAR(30) NOT NULL PRIMARY KEY,
  nama VARCHAR(100),
  satuan VARCHAR(20)
);
ALTER TABLE mscustomer
  ADD COLUMN IF NOT EXISTS fcustomer VARCHAR(30),
  ADD COLUMN IF NOT EXISTS fnamac VARCHAR(100),
  ADD COLUMN IF NOT EXISTS falamat VARCHAR(200),
  ADD COLUMN IF NOT EXISTS fkota VARCHAR(100);

-- FrmTT --------------------------------------------------------------------------------------------
-- Customers (Load) and the supervisor check.
CREATE TABLE IF NOT EXISTS ms_cus (
  cus_kode VARCHAR(30) NOT NULL PRIMARY KEY,
  cus_nama VARCHAR(100),
  nonaktif INT DEFAULT 0
);
CREATE TABLE IF NOT EXISTS userlevel (
  userid VARCHAR(30)
);
ALTER TABLE userlevel
  ADD COLUMN IF NOT EXISTS userid VARCHAR(30),
  ADD COLUMN IF NOT EXISTS levelid INT DEFAULT 0;

-- Receipts (FTampil0): one row per receipt, item and invoice.
CREATE TABLE IF NOT EXISTS tandaterima (
  TrNo VARCHAR(20),
  TrTgl DATETIME,
  RefCus VARCHAR(100),
  RefSls VARCHAR(30),
  RefInfo1 VARCHAR(30),
  RefInfo2 VARCHAR(30),
  Nomor VARCHAR(30),
  Jumlah DECIMAL(18,2) DEFAULT 0,
  TrNoRef VARCHAR(20),
  TrItem INT DEFAULT 0,
  TrTipe VARCHAR(10),
  TrNo1 VARCHAR(30),
  Add1 DECIMAL(18,2) DEFAULT 0,
  Add2 DECIMAL(18,2) DEFAULT 0,
  Add3 SMALLINT DEFAULT 0,
  Lucky VARCHAR(100),
  ttd_Tgl DATE,
  ttd_Dari VARCHAR(100)
);

-- A supplier's open invoices (FTampil1).
CREATE TABLE IF NOT EXISTS t_kb_hd (
  nokb_krd VARCHAR(30) NOT NULL PRIMARY KEY,
  total DECIMAL(18,2) DEFAULT 0,
  sup_npwp VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS t_kb_dt5 (
  selected_krd VARCHAR(30),
  bayar DECIMAL(18,2) DEFAULT 0
);

-- FrmTTPrint ---------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS kpgjual (
  KodeCabang VARCHAR(10),
  nofaktur VARCHAR(30),
  no_kwitansijadi VARCHAR(20),
  No_TandaTerima VARCHAR(20),
  BuktiTransfer VARCHAR(20),
  Pemb_Nama VARCHAR(100),
  Pemb_Kota VARCHAR(100),
  Pemb_Telepone VARCHAR(50),
  NoBrg INT DEFAULT 0,
  Qty DECIMAL(18,2) DEFAULT 0,
  Total DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS kpgjualdet (
  KodeCabang VARCHAR(10),
  nofaktur VARCHAR(30),
  no_dokumen VARCHAR(30),
  barang_nama VARCHAR(100),
  jumlah DECIMAL(18,2) DEFAULT 0,
  diameter DECIMAL(18,2) DEFAULT 0,
  tebal DECIMAL(18,2) DEFAULT 0,
  panjang DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS ttds (
  nottds VARCHAR(30),
  awb VARCHAR(30)
);

-- FrmSample ----------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS tcustomerdetail (
  cuskode VARCHAR(30) NOT NULL PRIMARY KEY,
  cusname VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS tuserplant (
  plantcode INT DEFAULT 0
);
-- Items (FTampilProduk: the unit of an item at the site, the site being the database) and products.
CREATE TABLE IF NOT EXISTS m_item (
  KD_item VARCHAR(30) NOT NULL,
  m_siteid VARCHAR(64) NOT NULL,
  m_satuan VARCHAR(20),
  PRIMARY KEY (KD_item, m_siteid)
);
CREATE TABLE IF NOT EXISTS m_produk (
  KD_Produk VARCHAR(30)
);
ALTER TABLE m_produk
  ADD COLUMN IF NOT EXISTS KD_Produk VARCHAR(30),
  ADD COLUMN IF NOT EXISTS NmProduk VARCHAR(100);

-- The sample order: header (status) and detail (Save, selectSPK).
CREATE TABLE IF NOT EXISTS pg_pemesanan_sample (
  kode_cabang VARCHAR(10) NOT NULL,
  nomor_order INT NOT NULL,
  status VARCHAR(20) DEFAULT 'Belum',
  kode_customer VARCHAR(30),
  user_buat VARCHAR(30),
  komputer_buat VARCHAR(100),
  tgl_update1 DATETIME,
  PRIMARY KEY (kode_cabang, nomor_order)
);
CREATE TABLE IF NOT EXISTS pg_pemesanan_detail_sample (
  kode_cabang VARCHAR(10) NOT NULL,
  nomor_order INT NOT NULL,
  tgl_order DATE,
  tgl_kirim DATE,
  jenis VARCHAR(30),
  kode_produk VARCHAR(30),
  nama_produk VARCHAR(100),
  material VARCHAR(100),
  ukuran VARCHAR(50),
  proses VARCHAR(50),
  far1 INT DEFAULT 0, far2 INT DEFAULT 0, far3 INT DEFAULT 0, far4 INT DEFAULT 0, far5 INT DEFAULT 0, far6 INT DEFAULT 0,
  J1 INT DEFAULT 0, J2 INT DEFAULT 0, J3 INT DEFAULT 0, J4 INT DEFAULT 0, J5 INT DEFAULT 0,
  warna VARCHAR(100),
  kelengkapan VARCHAR(200),
  masalah VARCHAR(200),
  peraturan VARCHAR(200),
  keterangan VARCHAR(200),
  qty VARCHAR(20),
  T1 INT DEFAULT 0, T2 INT DEFAULT 0,
  D1 INT DEFAULT 0, D2 INT DEFAULT 0, D3 INT DEFAULT 0, D4 INT DEFAULT 0,
  D5 INT DEFAULT 0, D6 INT DEFAULT 0, D7 INT DEFAULT 0, D8 INT DEFAULT 0,
  user_ubah VARCHAR(30),
  komputer_ubah VARCHAR(100),
  PRIMARY KEY (kode_cabang, nomor_order)
);

-- Save's new order: the 39 values in the order the form passes them.
DROP PROCEDURE IF EXISTS pg_pemesanan_sample_simpan;
DELIMITER //
CREATE PROCEDURE pg_pemesanan_sample_simpan(
  IN p_user VARCHAR(30), IN p_komputer VARCHAR(100), IN p_cabang VARCHAR(10), IN p_nomor INT,
  IN p_tgl DATE, IN p_jenis VARCHAR(30), IN p_kode_produk VARCHAR(30), IN p_produk VARCHAR(100),
  IN p_material VARCHAR(100), IN p_ukuran VARCHAR(50), IN p_proses VARCHAR(50),
  IN p_far1 INT, IN p_far2 INT, IN p_far3 INT, IN p_far4 INT, IN p_far5 INT, IN p_far6 INT,
  IN p_j1 INT, IN p_j2 INT, IN p_j3 INT, IN p_j4 INT, IN p_j5 INT,
  IN p_warna VARCHAR(100), IN p_kelengkapan VARCHAR(200), IN p_masalah VARCHAR(200),
  IN p_peraturan VARCHAR(200), IN p_keterangan VARCHAR(200), IN p_kirim DATE, IN p_qty VARCHAR(20),
  IN p_t1 INT, IN p_t2 INT,
  IN p_d1 INT, IN p_d2 INT, IN p_d3 INT, IN p_d4 INT, IN p_d5 INT, IN p_d6 INT, IN p_d7 INT, IN p_d8 INT)
BEGIN
  INSERT INTO pg_pemesanan_sample (kode_cabang, nomor_order, status, kode_customer, user_buat, komputer_buat, tgl_update1)
    VALUES (p_cabang, p_nomor, 'Belum', p_kode_produk, p_user, p_komputer, NOW());
  INSERT INTO pg_pemesanan_detail_sample (kode_cabang, nomor_order, tgl_order, tgl_kirim, jenis, kode_produk,
      nama_produk, material, ukuran, proses, far1, far2, far3, far4, far5, far6, J1, J2, J3, J4, J5,
      warna, kelengkapan, masalah, peraturan, keterangan, qty, T1, T2, D1, D2, D3, D4, D5, D6, D7, D8,
      user_ubah, komputer_ubah)
    VALUES (p_cabang, p_nomor, p_tgl, p_kirim, p_jenis, p_kode_produk, p_produk, p_material, p_ukuran,
      p_proses, p_far1, p_far2, p_far3, p_far4, p_far5, p_far6, p_j1, p_j2, p_j3, p_j4, p_j5, p_warna,
      p_kelengkapan, p_masalah, p_peraturan, p_keterangan, p_qty, p_t1, p_t2, p_d1, p_d2, p_d3, p_d4,
      p_d5, p_d6, p_d7, p_d8, p_user, p_komputer);
END //
DELIMITER ;

-- An order as FTampil1 reads it: the named columns, the order date at 4, the delivery date at 20, and
-- the 0/1 boxes at 35-55 (far1-6, J1-5, T1-2, D1-8); the other places are fillers.
DROP PROCEDURE IF EXISTS selectSPK;
DELIMITER //
CREATE PROCEDURE selectSPK(IN p_nomor INT, IN p_tabel VARCHAR(64), IN p_level INT)
BEGIN
  SELECT h.kode_cabang, h.nomor_order, h.status, h.kode_customer AS cus_kode,
         d.tgl_order,
         d.jenis AS label, d.keterangan, d.kode_produk AS nama, d.nama_produk AS produk_nama,
         d.material AS mtr_nama, d.material AS material_nama, d.ukuran, d.proses AS ket_jns_trans,
         d.qty AS jumlah, d.warna, d.masalah, d.peraturan, d.kelengkapan, h.tgl_update1, NULL AS x19,
         d.tgl_kirim,
         NULL AS x21, NULL AS x22, NULL AS x23, NULL AS x24, NULL AS x25, NULL AS x26, NULL AS x27,
         NULL AS x28, NULL AS x29, NULL AS x30, NULL AS x31, NULL AS x32, NULL AS x33, NULL AS x34,
         d.far1, d.far2, d.far3, d.far4, d.far5, d.far6, d.J1, d.J2, d.J3, d.J4, d.J5, d.T1, d.T2,
         d.D1, d.D2, d.D3, d.D4, d.D5, d.D6, d.D7, d.D8
    FROM pg_pemesanan_sample h
    JOIN pg_pemesanan_detail_sample d ON d.kode_cabang = h.kode_cabang AND d.nomor_order = h.nomor_order
   WHERE h.nomor_order = p_nomor;
END //
DELIMITER ;

-- FrmSamplePrint -----------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS Sample_Print_H (
  ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  No_Faktur VARCHAR(20),
  Tgl DATE,
  No_Surat_Jalan VARCHAR(30),
  Nama_Cv VARCHAR(100),
  Nama_Persh VARCHAR(100),
  Curr VARCHAR(10),
  Kurs DECIMAL(18,2) DEFAULT 1,
  KdVal VARCHAR(10),
  MemoC VARCHAR(200),
  Pot_Promo DECIMAL(18,2) DEFAULT 0,
  Dis1 DECIMAL(18,2) DEFAULT 0, Dis2 DECIMAL(18,2) DEFAULT 0, Dis3 DECIMAL(18,2) DEFAULT 0,
  Dis4 DECIMAL(18,2) DEFAULT 0, Dis5 DECIMAL(18,2) DEFAULT 0, Dis6 DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS Sample_Print_T (
  No_Faktur VARCHAR(20),
  Nama_Pengirim VARCHAR(100),
  Jenis_Brg VARCHAR(100),
  Jumlah DECIMAL(18,2) DEFAULT 0,
  Jml_Cetak INT DEFAULT 0,
  Nama_Gmbr VARCHAR(100),
  Consignee VARCHAR(100),
  Deskripsi VARCHAR(200),
  Nm1 SMALLINT DEFAULT 0, Nm2 SMALLINT DEFAULT 0, Nm3 SMALLINT DEFAULT 0, Nm4 SMALLINT DEFAULT 0,
  Nm5 SMALLINT DEFAULT 0, Nm6 SMALLINT DEFAULT 0, Nm7 SMALLINT DEFAULT 0, Nm10 SMALLINT DEFAULT 0,
  Nm11 SMALLINT DEFAULT 0, Nm12 SMALLINT DEFAULT 0, Nm13 SMALLINT DEFAULT 0, Nm17 SMALLINT DEFAULT 0,
  Nm18 SMALLINT DEFAULT 0, Nm19 SMALLINT DEFAULT 0, Nm20 SMALLINT DEFAULT 0, Nm21 SMALLINT DEFAULT 0,
  Nm22 SMALLINT DEFAULT 0, Nm23 SMALLINT DEFAULT 0, Nm24 SMALLINT DEFAULT 0, Nm25 SMALLINT DEFAULT 0,
  Nm26 SMALLINT DEFAULT 0
);
