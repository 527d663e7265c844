-- WELTEVIK purchasing: purchase orders (FrmPO, FrmPOClose, FrmPOPrint), purchases against a PO (FrmPOR,
-- FrmPORPrint), supplier settlements (FrmPerlunasanPO, FrmPerlunasanPOPrint), PO receipt documents (FrmTTPO,
-- FrmTTPOPrint) and goods received (FrmMsk, FrmMskPrint). The tables and columns the forms name in plain
-- text, and the procedures they call. Where a form reads a table by position (select * ... GetDecimal(n)),
-- the columns stand in that order.
-- Tables other files also create (beli, brg, supplier, msupplier, product, unit) are created with one
-- column and widened with ALTER TABLE ... ADD COLUMN IF NOT EXISTS, so the load order doesn't matter.

-- FrmPO --------------------------------------------------------------------------------------------
-- The order header BtnSave_Click writes (insert / changed fields), and the columns FrmPOR's SaveData
-- adds to it (prefix, no_po, terima, status, u_edit, komputer).
CREATE TABLE IF NOT EXISTS po (
  cab_cd VARCHAR(20),
  gdg_cd VARCHAR(20),
  comp_cd VARCHAR(20) NOT NULL DEFAULT '',
  po_no VARCHAR(20) NOT NULL DEFAULT '',
  po_dt DATE,
  ref_lpb VARCHAR(50),
  sup_kd VARCHAR(30),
  po_to_lokasi VARCHAR(30),
  po_ket VARCHAR(200),
  po_del_dt DATE,
  po_tempo_dt DATE,
  po_pay_by VARCHAR(20),
  jns_trn VARCHAR(30),
  po_tempo INT DEFAULT 0,
  po_disc DECIMAL(18,4) DEFAULT 0,
  po_disc_amount DECIMAL(18,2) DEFAULT 0,
  po_pay_total DECIMAL(18,2) DEFAULT 0,
  prefix VARCHAR(20),
  no_po INT,
  terima DECIMAL(18,2) DEFAULT 0,
  status VARCHAR(20),
  u_edit VARCHAR(30),
  komputer VARCHAR(60)
);
-- The order lines.
CREATE TABLE IF NOT EXISTS po_order (
  cab_cd VARCHAR(20),
  gdg_cd VARCHAR(20),
  comp_cd VARCHAR(20) NOT NULL DEFAULT '',
  po_no VARCHAR(20) NOT NULL DEFAULT '',
  prd_cd VARCHAR(30),
  po_qty DECIMAL(18,4) DEFAULT 0,
  cons_cd VARCHAR(30),
  po_price DECIMAL(18,2) DEFAULT 0,
  po_disc DECIMAL(18,4) DEFAULT 0,
  po_total DECIMAL(18,2) DEFAULT 0,
  `no` INT
);
-- A revision copies header and lines here with "insert ... select *": same layout.
CREATE TABLE IF NOT EXISTS po_h LIKE po;
CREATE TABLE IF NOT EXISTS po_order_h LIKE po_order;

-- Lines removed from an order (GrdPO.BeforeRowsDeleted).
CREATE TABLE IF NOT EXISTS trpurchasing_d (
  ID_Trx VARCHAR(20),
  ID_Item VARCHAR(30)
);

-- Products and their units/kits (FTampilProduk).
CREATE TABLE IF NOT EXISTS mstitembrg_group (
  KODE VARCHAR(30),
  nama VARCHAR(100),
  MATUANG VARCHAR(20),
  KONVERSI DECIMAL(18,4) DEFAULT 1,
  kode_item VARCHAR(30),
  KD_CABANG VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS mstitembrg_satuan (
  kode_item VARCHAR(30),
  matuang VARCHAR(20),
  konversi DECIMAL(18,4) DEFAULT 1
);
CREATE TABLE IF NOT EXISTS mstitembrg_kit_nama (
  KD_ITEM_NAMA VARCHAR(30),
  NAMA_ITEM_NAMA VARCHAR(100),
  qty DECIMAL(18,4) DEFAULT 0,
  MATUANG VARCHAR(20),
  kode_nama VARCHAR(30),
  KD_CABANG VARCHAR(20)
);

-- The order table FTampil1 reads (FrmPO's TRPO1).
CREATE TABLE IF NOT EXISTS trpo1 (
  tgl DATETIME,
  tgl_delivery DATETIME,
  no_proo VARCHAR(20),
  sup VARCHAR(30),
  pembayaran VARCHAR(20),
  purpose VARCHAR(30),
  kid VARCHAR(30),
  compo VARCHAR(30)
);

-- FrmPOClose ---------------------------------------------------------------------------------------
-- Outstanding orders. The form reads cells by position: 0 (status, shown as a check box), 1 (the
-- order number its update keys on), 2 (a text it overwrites), 4 (a date).
CREATE TABLE IF NOT EXISTS t_po_supply_temp (
  selesai INT DEFAULT 0,
  no_order VARCHAR(30),
  uuser VARCHAR(50),
  uid VARCHAR(30),
  tgl_order DATETIME,
  id_area VARCHAR(20),
  kode_client VARCHAR(30),
  flag_outstanding INT,
  updated DATETIME,
  no_so VARCHAR(30),
  nm_area VARCHAR(100),
  order_rutin VARCHAR(20),
  nilai DECIMAL(18,2) DEFAULT 0,
  status_pembayaran VARCHAR(50)
);
CREATE TABLE IF NOT EXISTS master_customer (
  customer_id VARCHAR(30),
  nm_customer_short VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS t_penerimaan_afco (
  id_so VARCHAR(30),
  tgl_kirim DATETIME,
  ket_soRh VARCHAR(200),
  no_penerimaan VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS t_penerimaan_warehouse (
  id_so VARCHAR(30),
  tgl_kirim DATETIME,
  ket_soRh VARCHAR(200),
  no_penerimaan VARCHAR(30)
);

-- FrmPOPrint ---------------------------------------------------------------------------------------
-- Printed purchase orders (FrmPOPrint's TblPO). txt_pono holds the number as typed in the print form's mask
-- (00-00000); txt_podono is read as a whole number.
CREATE TABLE IF NOT EXISTS tblpo (
  txt_pono VARCHAR(20),
  txt_sppcno VARCHAR(30),
  txt_pocusno VARCHAR(30),
  txt_ppnst INT DEFAULT 0,
  date_pocust DATE,
  txt_potgl VARCHAR(20),
  `CONCAT` VARCHAR(60),
  txt_podate VARCHAR(20),
  txt_pojtpdate VARCHAR(20),
  txt_pkpppndate VARCHAR(20),
  txt_pkpppn VARCHAR(30),
  txt_pkpalamat VARCHAR(200),
  txt_supid VARCHAR(30),
  txt_supshortname VARCHAR(100),
  txt_supshortname2 VARCHAR(100),
  txt_sppcamount DECIMAL(18,4) DEFAULT 0,
  txt_sppcbsn VARCHAR(30),
  txt_poqty DECIMAL(18,4) DEFAULT 0,
  txt_price DECIMAL(18,2) DEFAULT 0,
  txt_itemamount DECIMAL(18,2) DEFAULT 0,
  txt_pokgwd DECIMAL(18,4) DEFAULT 0,
  txt_kgwd4 DECIMAL(18,4) DEFAULT 0,
  txt_k DECIMAL(18,4) DEFAULT 0,
  txt_poid BIGINT DEFAULT 0,
  txt_pocatatan VARCHAR(200),
  txt_soppono VARCHAR(30),
  txt_podono INT DEFAULT 0
);

-- FrmPOR -------------------------------------------------------------------------------------------
-- Signature levels (Load).
CREATE TABLE IF NOT EXISTS signature (
  sid VARCHAR(30),
  idlevel INT,
  namalevel VARCHAR(50)
);
-- Purchases as FTampil1 reads them (by name; it also reads ordinals 10, 24, 41, 52 and 63 that no
-- name stands for).
CREATE TABLE IF NOT EXISTS v_po (
  por_no VARCHAR(20),
  comp_id VARCHAR(20),
  pur_no VARCHAR(20),
  pod_po VARCHAR(20),
  per_id VARCHAR(30),
  por_ket VARCHAR(200),
  pod_postax VARCHAR(5),
  pod_catatan VARCHAR(200),
  pod_itno VARCHAR(30),
  itm_name VARCHAR(100),
  itm_unit VARCHAR(20),
  pod_hrg DECIMAL(18,2) DEFAULT 0
);
-- Purchase orders FTampilPO loads. POR_det is read by position too: 3 (line amount), 4 (quantity),
-- 5 (discount; column 15 of the master-detail join) and 16 (line number).
CREATE TABLE IF NOT EXISTS por_master (
  tr_no VARCHAR(20) NOT NULL PRIMARY KEY,
  tr_date DATETIME,
  cu_id VARCHAR(30),
  crn VARCHAR(30),
  so_at VARCHAR(20),
  wh_id VARCHAR(20),
  bp_at VARCHAR(20),
  bp_date DATETIME,
  sales_id VARCHAR(30),
  ref_no VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS por_det (
  tr_no VARCHAR(20),
  `NO` INT,
  pr_id VARCHAR(30),
  amount DECIMAL(18,2) DEFAULT 0,
  qty DECIMAL(18,4) DEFAULT 0,
  disc DECIMAL(18,4) DEFAULT 0,
  nm VARCHAR(100),
  unit VARCHAR(20),
  wh_id VARCHAR(20),
  price DECIMAL(18,2) DEFAULT 0,
  disc_a DECIMAL(18,2) DEFAULT 0,
  tax DECIMAL(18,2) DEFAULT 0,
  qty_recv DECIMAL(18,4) DEFAULT 0,
  note VARCHAR(200),
  u_entry VARCHAR(30),
  t_entry DATETIME,
  urut INT DEFAULT 0
);
-- The purchase SaveData writes, its lines, and the PO lines it receives against.
CREATE TABLE IF NOT EXISTS beli (u_entry VARCHAR(30));
ALTER TABLE beli ADD COLUMN IF NOT EXISTS u_entry VARCHAR(30), ADD COLUMN IF NOT EXISTS komputer VARCHAR(60),
  ADD COLUMN IF NOT EXISTS prefix VARCHAR(20), ADD COLUMN IF NOT EXISTS nomor INT, ADD COLUMN IF NOT EXISTS no_po INT,
  ADD COLUMN IF NOT EXISTS tanggal DATE, ADD COLUMN IF NOT EXISTS sup_id VARCHAR(30), ADD COLUMN IF NOT EXISTS alamat VARCHAR(200),
  ADD COLUMN IF NOT EXISTS lokasi VARCHAR(30), ADD COLUMN IF NOT EXISTS disc DECIMAL(18,4) DEFAULT 0,
  ADD COLUMN IF NOT EXISTS disc_p DECIMAL(18,2) DEFAULT 0, ADD COLUMN IF NOT EXISTS bayar DECIMAL(18,2) DEFAULT 0,
  ADD COLUMN IF NOT EXISTS status VARCHAR(20), ADD COLUMN IF NOT EXISTS u_edit VARCHAR(30);
CREATE TABLE IF NOT EXISTS detbeli2 (
  u_entry VARCHAR(30),
  komputer VARCHAR(60),
  prefix VARCHAR(20),
  nomor INT,
  barang VARCHAR(100),
  qty DECIMAL(18,4) DEFAULT 0,
  satuan VARCHAR(20),
  harga DECIMAL(18,2) DEFAULT 0,
  subtotal DECIMAL(18,2) DEFAULT 0,
  disc DECIMAL(18,2) DEFAULT 0,
  urut INT,
  status VARCHAR(20),
  u_edit VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS po2 (
  prefix VARCHAR(20),
  no_po INT,
  urut INT,
  qty_terima DECIMAL(18,4) DEFAULT 0,
  u_edit VARCHAR(30),
  komputer VARCHAR(60)
);
-- The receipt PSavedBaris writes (FrmPOR's YG01 / YG02) and the PO totals it moves.
CREATE TABLE IF NOT EXISTS yg01 (
  bln VARCHAR(2),
  thn VARCHAR(4),
  kode_cab VARCHAR(20),
  nopor INT,
  nopo INT,
  tgl DATE,
  nam_sup VARCHAR(100),
  ket VARCHAR(200),
  kurs VARCHAR(5),
  disc DECIMAL(18,4) DEFAULT 0,
  discA DECIMAL(18,2) DEFAULT 0,
  tot DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS yg02 (
  bln VARCHAR(2),
  thn VARCHAR(4),
  kode_cab VARCHAR(20),
  nopor INT,
  kode_bar VARCHAR(30),
  qty DECIMAL(18,4) DEFAULT 0,
  nam_brg VARCHAR(100),
  harga DECIMAL(18,2) DEFAULT 0,
  disc DECIMAL(18,4) DEFAULT 0,
  discA DECIMAL(18,2) DEFAULT 0,
  nT2 INT
);
CREATE TABLE IF NOT EXISTS tb_po (
  bln VARCHAR(2),
  thn VARCHAR(4),
  kode_cab VARCHAR(20),
  nopo INT,
  bayar DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS tb_po_det (
  bln VARCHAR(2),
  thn VARCHAR(4),
  kode_cab VARCHAR(20),
  nopo INT,
  nT2 INT,
  terima DECIMAL(18,4) DEFAULT 0
);
-- The row delete names its own database, tpor_db.
CREATE DATABASE IF NOT EXISTS tpor_db;
CREATE TABLE IF NOT EXISTS tpor_db.dpor (
  norx INT,
  nbrg INT,
  user_app VARCHAR(50)
);
CREATE TABLE IF NOT EXISTS tpor_db.log_hapus (
  status VARCHAR(50),
  `user` VARCHAR(50),
  nama_barang VARCHAR(100),
  user_app VARCHAR(50),
  nopo VARCHAR(20),
  nbrg INT
);
-- PsimpanHeader's order, lines and finished goods.
CREATE TABLE IF NOT EXISTS po_m (
  `No` VARCHAR(20),
  tgl DATE,
  disc DECIMAL(18,4) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS po_d (
  nopo VARCHAR(20),
  tgl DATE,
  qty DECIMAL(18,4) DEFAULT 0,
  harga DECIMAL(18,2) DEFAULT 0,
  idbrgjadi VARCHAR(30),
  `no` INT,
  userid VARCHAR(30),
  username VARCHAR(50),
  jumlah DECIMAL(18,4) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS barangjadi (
  idbarangjadi VARCHAR(30),
  modal DECIMAL(18,2) DEFAULT 0,
  harga DECIMAL(18,2) DEFAULT 0,
  bkp VARCHAR(5),
  `no` INT
);

-- FrmPORPrint --------------------------------------------------------------------------------------
-- Purchase order requests and their lines, with suppliers, goods, companies, departments, sections,
-- machines, staff and orders. brgsatuan is read as a number.
CREATE TABLE IF NOT EXISTS po_r (
  trnomor VARCHAR(20),
  trtanggal DATETIME,
  purnomor VARCHAR(20),
  pursupnomor VARCHAR(30),
  purprsnomor VARCHAR(30),
  purpptnomor VARCHAR(30),
  purpbrnomor VARCHAR(30),
  purmsanomor VARCHAR(30),
  purpengguna VARCHAR(30),
  pur2nomor VARCHAR(20),
  trkd2nilai DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS po_rd2 (
  pur2porr VARCHAR(20),
  pur2brgkode VARCHAR(30),
  pur2brgsup VARCHAR(30),
  pur2jumlah DECIMAL(18,4) DEFAULT 0,
  pur2hrgsatuan DECIMAL(18,2) DEFAULT 0,
  pur2hargaM DECIMAL(18,2) DEFAULT 0,
  pur2disc1 DECIMAL(18,4) DEFAULT 0,
  pur2disc2 DECIMAL(18,4) DEFAULT 0,
  pur2sisahari VARCHAR(20),
  pur2keterangan VARCHAR(200)
);
CREATE TABLE IF NOT EXISTS sup (
  supkode VARCHAR(30),
  supnama VARCHAR(100),
  supalamat VARCHAR(200),
  supalmkota VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS brgd3sup (
  supkode VARCHAR(30),
  brgkode VARCHAR(30),
  supnamateknik VARCHAR(100),
  suptlp VARCHAR(30),
  supfax VARCHAR(30)
);
-- brg: FrmCO's columns (40-sales.sql creates it so) and FrmPORPrint's.
CREATE TABLE IF NOT EXISTS brg (
  ID_brg INT NOT NULL PRIMARY KEY,
  no_brg VARCHAR(30),
  nm_brg VARCHAR(100)
);
ALTER TABLE brg ADD COLUMN IF NOT EXISTS brgkode VARCHAR(30), ADD COLUMN IF NOT EXISTS brgnama VARCHAR(100),
  ADD COLUMN IF NOT EXISTS brgsatuan DECIMAL(18,4) DEFAULT 0, ADD COLUMN IF NOT EXISTS brgjmlstok DECIMAL(18,4) DEFAULT 0;
CREATE TABLE IF NOT EXISTS prs (
  prskode VARCHAR(30),
  prsnama VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS pttd1 (
  pttkode VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS pttd2 (
  pttkode VARCHAR(30),
  prskode VARCHAR(30),
  pttnama VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS pbr (
  pbrkode VARCHAR(30),
  pbrnama VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS mesin (
  msakode VARCHAR(30),
  msanama VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS l_personal (
  personalnip VARCHAR(30),
  personalname VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS orderpembelianh (
  nopor VARCHAR(20),
  oporderno VARCHAR(20)
);

-- FrmPerlunasanPO ----------------------------------------------------------------------------------
-- Settlements and ordered goods FTampil0 reads (it also reads ordinals no name stands for).
CREATE TABLE IF NOT EXISTS pelunasanpoh (
  trno VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS pelunasanpod (
  trno VARCHAR(20),
  idpo VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS bikinpoh (
  trno VARCHAR(20),
  noreff VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS bikinpodt (
  nopo VARCHAR(20)
);
-- A supplier's purchases FTampil1 lists.
CREATE TABLE IF NOT EXISTS d_productbuy (
  formnumber VARCHAR(30),
  createdate DATETIME,
  bayar DECIMAL(18,2) DEFAULT 0,
  total DECIMAL(18,2) DEFAULT 0,
  term INT DEFAULT 0,
  tanggal DATETIME,
  tdate DATETIME,
  suppliername VARCHAR(100),
  pricetype VARCHAR(5),
  supplieridnumber VARCHAR(30),
  paymentselain DECIMAL(18,2) DEFAULT 0,
  paymentcek DECIMAL(18,2) DEFAULT 0,
  paymentdp DECIMAL(18,2) DEFAULT 0
);
-- The settlement prosesTrx writes, and the payable balances it moves.
CREATE TABLE IF NOT EXISTS ap_perlunasan (
  UserID VARCHAR(30),
  UserPC VARCHAR(60),
  PEPKodeDiv VARCHAR(20),
  PEPNo INT,
  PEPTgl DATE,
  PEPJumlah DECIMAL(18,2) DEFAULT 0,
  PEPKet VARCHAR(200),
  PEPKodeSup VARCHAR(30),
  PEPstat INT DEFAULT 0
);
CREATE TABLE IF NOT EXISTS ap_perlunasan_d (
  UserID VARCHAR(30),
  UserPC VARCHAR(60),
  PEPKodeDiv VARCHAR(20),
  PEPNo INT,
  PEPJumlah DECIMAL(18,2) DEFAULT 0,
  PEPSaldo DECIMAL(18,2) DEFAULT 0,
  PEPNoUrut VARCHAR(30),
  PEPTglInv DATE,
  PEPTempo DATE,
  PEPBayar DECIMAL(18,2) DEFAULT 0,
  PEPPeriod VARCHAR(20),
  PEPstat INT DEFAULT 0
);
CREATE TABLE IF NOT EXISTS ap_piutangdagang (
  UserID VARCHAR(30),
  KodeDiv VARCHAR(20),
  NoBukti VARCHAR(30),
  ARsaldo DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS ap_piutangdagang_d (
  UserID VARCHAR(30),
  KodeDiv VARCHAR(20),
  NoBukti VARCHAR(30),
  ARsaldo DECIMAL(18,2) DEFAULT 0
);
-- Load's lists: the outstanding purchases of a kind ('PO': the purchases not fully paid) with their
-- supplier, and whether payments are open (1) or closed (2). Load calls them with "EXEC", which
-- MariaDB doesn't run.
DROP PROCEDURE IF EXISTS pnARoutstanding_browse;
CREATE PROCEDURE pnARoutstanding_browse(IN jenis VARCHAR(10))
  SELECT formnumber AS noreff, suppliername AS namasup FROM d_productbuy
   WHERE jenis = 'PO' AND total > bayar ORDER BY suppliername, formnumber;
DROP PROCEDURE IF EXISTS pnDtPO_browse;
CREATE PROCEDURE pnDtPO_browse()
  SELECT 1 AS ISOpen;
-- FrmPerlunasanPOPrint's rows.
CREATE TABLE IF NOT EXISTS tblPerlunasanPOTransaksi (
  IDSup VARCHAR(30),
  Tanggal DATETIME,
  IDStockFabrik VARCHAR(30),
  IDBHN VARCHAR(30),
  IDWRNA VARCHAR(30),
  Satuan VARCHAR(20),
  Harga DECIMAL(18,2) DEFAULT 0,
  QtyKG DECIMAL(18,4) DEFAULT 0,
  QtyRoll DECIMAL(18,4) DEFAULT 0,
  PODari VARCHAR(30),
  Ket VARCHAR(200),
  NmBhn VARCHAR(100)
);

-- FrmTTPO ------------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS `m-supplier` (
  supkode VARCHAR(30),
  supinisial VARCHAR(30),
  supaktif CHAR(1) DEFAULT 'Y'
);
CREATE TABLE IF NOT EXISTS `m-cabang` (
  cabkode INT
);
-- The document FTampil0 loads, with its division, supplier and invoices.
CREATE TABLE IF NOT EXISTS pembayaranhutang (
  NoTransaksi VARCHAR(20),
  LokasiKode VARCHAR(20),
  DivisiKode VARCHAR(20),
  kodepembayaran VARCHAR(20),
  TotalTagihan DECIMAL(18,2) DEFAULT 0,
  SupplierKode VARCHAR(30),
  TglSP DATETIME,
  Tgl DATETIME,
  Keterangan VARCHAR(200)
);
CREATE TABLE IF NOT EXISTS divisi (
  DivisiKode VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS supplier (SupplierKode VARCHAR(30));
ALTER TABLE supplier ADD COLUMN IF NOT EXISTS SupplierKode VARCHAR(30), ADD COLUMN IF NOT EXISTS SupplierNama VARCHAR(100);
CREATE TABLE IF NOT EXISTS pembayaranhutangfaktur (
  NoTransaksi VARCHAR(20),
  LokasiKode VARCHAR(20),
  NoFaktur VARCHAR(30),
  Tgl DATETIME,
  NColiX DECIMAL(18,4) DEFAULT 0,
  Berat DECIMAL(18,4) DEFAULT 0,
  Ket1 VARCHAR(100),
  NoUrut INT DEFAULT 0,
  Ket DECIMAL(18,0) DEFAULT 0
);
-- The purchases and premiums of a supplier at a location: here every payment of theirs, at no
-- premium.
DROP PROCEDURE IF EXISTS Ttpo_1_BELIH;
CREATE PROCEDURE Ttpo_1_BELIH(IN lokasi VARCHAR(20), IN supplierkode VARCHAR(30))
  SELECT TotalTagihan AS BeliH, 0 AS Premi, 0 AS UrutanKe, Tgl AS tgl FROM pembayaranhutang
   WHERE LokasiKode = lokasi AND SupplierKode = supplierkode ORDER BY Tgl;
-- The supplier invoices FTampil1 lists, by receipt.
CREATE TABLE IF NOT EXISTS tfaktur_hutang (
  `NO` VARCHAR(30),
  NoFaktur VARCHAR(30),
  Tanggal DATETIME,
  Alamat2 VARCHAR(200),
  KodeReferensi VARCHAR(30),
  NilaiFaktur DECIMAL(18,2) DEFAULT 0,
  JmlBayarFaktur DECIMAL(18,2) DEFAULT 0,
  Komputer VARCHAR(60),
  Pemakai VARCHAR(50),
  Keterangan VARCHAR(200),
  SubKategori VARCHAR(30),
  Kurs DECIMAL(18,4) DEFAULT 1,
  KodePerush VARCHAR(20),
  KodeMataUang VARCHAR(10),
  Termin VARCHAR(20),
  `Return` CHAR(1) DEFAULT '0'
);
CREATE TABLE IF NOT EXISTS tpo_penerimaanitem_faktur (
  NoFaktur VARCHAR(30),
  NoPenerimaanPOItem VARCHAR(30),
  Description VARCHAR(200),
  Jumlah DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS tpo_penerimaanitem (
  NoPenerimaanPOItem VARCHAR(30),
  KodeSupplier VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS msupplier (KodeSupplier VARCHAR(30));
ALTER TABLE msupplier ADD COLUMN IF NOT EXISTS KodeSupplier VARCHAR(30), ADD COLUMN IF NOT EXISTS NamaSupplier VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Attn VARCHAR(100), ADD COLUMN IF NOT EXISTS Alamat VARCHAR(200), ADD COLUMN IF NOT EXISTS Kota VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Kodepos VARCHAR(10), ADD COLUMN IF NOT EXISTS Negara VARCHAR(50);
CREATE TABLE IF NOT EXISTS mlokasi (
  KodeLokasi VARCHAR(20),
  NamaLokasi VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS mmatauang (
  KodeMataUang VARCHAR(10),
  NamaMataUang VARCHAR(50)
);
CREATE TABLE IF NOT EXISTS mtermin (
  KodeTermin VARCHAR(20),
  NamaTermin VARCHAR(50)
);
CREATE TABLE IF NOT EXISTS mpersonalsetting (
  KodePersonalSetting VARCHAR(30),
  NamaPersonalSetting VARCHAR(100)
);
-- The receipt document BtnSave_Click writes (po3_tra/po3_trad) and the requests it locks (pp3_tra).
CREATE TABLE IF NOT EXISTS po3_tra (
  po3_update VARCHAR(50),
  po3_dateu DATETIME,
  po3_jenis VARCHAR(20),
  po3_nomor INT,
  po3_tgl DATE,
  po3_ket VARCHAR(200),
  po3_sup VARCHAR(30),
  po3_locked INT DEFAULT 1
);
CREATE TABLE IF NOT EXISTS po3_trad (
  po3_update VARCHAR(50),
  po3_dateu DATETIME,
  po3_jenis VARCHAR(20),
  po3_nomor INT,
  po3_bm DECIMAL(18,2) DEFAULT 0,
  po3_xpp3 VARCHAR(30),
  po3_tgl DATE,
  po3_pp3_no VARCHAR(30),
  po3_ket VARCHAR(200),
  po3_lokasi VARCHAR(100),
  po3_noid INT,
  po3_locked INT DEFAULT 1
);
CREATE TABLE IF NOT EXISTS pp3_tra (
  pp3_jenis VARCHAR(20),
  pp3_noid INT,
  pp3_update VARCHAR(50),
  pp3_locked INT DEFAULT 0,
  pp3_putno INT
);

-- FrmTTPOPrint -------------------------------------------------------------------------------------
CREATE TABLE IF NOT EXISTS tran_header (
  TT_PO_Import VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS tran_tt_import (
  TTP_No VARCHAR(20),
  TTP_Tanggal DATETIME,
  Currency VARCHAR(10),
  kurs DECIMAL(18,4) DEFAULT 1,
  Jumlah DECIMAL(18,2) DEFAULT 0,
  Keterangan VARCHAR(200),
  Departemen VARCHAR(50),
  Jmlh_Acc_Dr DECIMAL(18,2) DEFAULT 0,
  Jmlh_Acc_Cr DECIMAL(18,2) DEFAULT 0
);

-- FrmMsk -------------------------------------------------------------------------------------------
-- Receipts FTampil1 loads: header, lines and the joins of its second query.
CREATE TABLE IF NOT EXISTS tmsk (
  NoTransaksi VARCHAR(20),
  NoUrut VARCHAR(40),
  Tanggal DATETIME,
  KodeDari1 VARCHAR(30),
  KodeDari VARCHAR(30),
  JenisMasuk VARCHAR(50),
  NoSuratJalan VARCHAR(30),
  NoPO VARCHAR(20),
  NoSPK VARCHAR(20),
  Keterangan VARCHAR(200),
  NamaSupp_1 VARCHAR(100),
  KodeSPK VARCHAR(20),
  KodeSupp VARCHAR(30),
  xRP DECIMAL(18,2) DEFAULT 0,
  xHarga DECIMAL(18,2) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS tdmsk (
  NoTransaksi VARCHAR(20),
  NoUrut VARCHAR(40),
  NoItem INT,
  KodeBarang VARCHAR(30),
  KodeBarangLain VARCHAR(30),
  NamaBarang VARCHAR(100),
  QtyRetur DECIMAL(18,4) DEFAULT 0,
  QtyTerima DECIMAL(18,4) DEFAULT 0,
  SatTerima VARCHAR(20),
  KodeLokasi1 VARCHAR(20),
  Qty DECIMAL(18,4) DEFAULT 0,
  QtyM DECIMAL(18,4) DEFAULT 0,
  HargaSat DECIMAL(18,2) DEFAULT 0,
  Expired DECIMAL(18,4) DEFAULT 0,
  KodeBarang2 DECIMAL(18,4) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS tadsp (
  NoTransaksi VARCHAR(20),
  NoTransaksiMTRL VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS tspk (
  NoTransaksi VARCHAR(20),
  NoSO VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS tso (
  NoSO VARCHAR(20)
);
CREATE TABLE IF NOT EXISTS tpo (
  NoTransaksi VARCHAR(20),
  KodeSupp VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS tsupp (
  KodeSupp VARCHAR(30),
  NamaSupp VARCHAR(100)
);
-- The row save (PSavedBaris): the receipt header (positional insert: user, time, shop, number,
-- date, kind, delivery-note number, source kind, group, location, delivery note, note, work
-- order), its lines, and the outstanding quantities it lowers.
CREATE TABLE IF NOT EXISTS pbj (
  tgladm VARCHAR(50),
  tglupd DATETIME,
  idinvent VARCHAR(20),
  idtransaksi INT,
  tgl DATE,
  jenis VARCHAR(50),
  nosj INT,
  dari VARCHAR(20),
  grup VARCHAR(30),
  kodesum VARCHAR(30),
  suratjalan VARCHAR(50),
  catatan VARCHAR(200),
  spk VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS pbjdet (
  tgladm VARCHAR(50),
  tglupd DATETIME,
  idinvent VARCHAR(20),
  idtransaksi INT,
  idproduk VARCHAR(30),
  nama VARCHAR(100),
  qtymasuk DECIMAL(18,4) DEFAULT 0,
  kode VARCHAR(30),
  qtykonversi DECIMAL(18,4) DEFAULT 0,
  satuan VARCHAR(20),
  hargabeli DECIMAL(18,2) DEFAULT 0,
  nilai DECIMAL(18,2) DEFAULT 0,
  kategori INT DEFAULT 0
);
CREATE TABLE IF NOT EXISTS ygharus (
  idtoko VARCHAR(20),
  idtransaksi INT,
  idproduk VARCHAR(30),
  nilai DECIMAL(18,4) DEFAULT 0,
  tgladm VARCHAR(50),
  tglupd DATETIME
);
-- Received lines the row delete removes.
CREATE TABLE IF NOT EXISTS msk (
  Nomor VARCHAR(20),
  Item INT
);
-- Units of a product (PUnit).
CREATE TABLE IF NOT EXISTS product (prd_cd VARCHAR(30));
ALTER TABLE product ADD COLUMN IF NOT EXISTS prd_cd VARCHAR(30), ADD COLUMN IF NOT EXISTS unt_cd VARCHAR(20);
CREATE TABLE IF NOT EXISTS unit (unt VARCHAR(20));
ALTER TABLE unit ADD COLUMN IF NOT EXISTS unt VARCHAR(20), ADD COLUMN IF NOT EXISTS unit_nm VARCHAR(50);
-- Purchase requests FTampilPO loads, with the exchange rates of database gudangdb.
CREATE TABLE IF NOT EXISTS ts_mohonbeli_detail (
  TRNo VARCHAR(20),
  MohonBeliDriDept VARCHAR(50),
  MohonBeliDtTerima DATETIME,
  HrgDisc1 DECIMAL(18,4) DEFAULT 0,
  HrgDisc2 DECIMAL(18,4) DEFAULT 0,
  PayType VARCHAR(20),
  MataUang VARCHAR(10),
  Harga DECIMAL(18,2) DEFAULT 0,
  Discount1 DECIMAL(18,4) DEFAULT 0,
  Discount2 DECIMAL(18,4) DEFAULT 0,
  KodeSPK VARCHAR(20),
  QtySisa DECIMAL(18,4) DEFAULT 0,
  StatusOK CHAR(1) DEFAULT '0',
  ApproveTolak CHAR(1) DEFAULT '0',
  Prind CHAR(1) DEFAULT '0'
);
CREATE DATABASE IF NOT EXISTS gudangdb;
CREATE TABLE IF NOT EXISTS gudangdb.tm_kurs (
  Kode VARCHAR(10),
  KursIDR DECIMAL(18,4) DEFAULT 1
);
-- Transaction periods (Btnstok: the open one).
CREATE TABLE IF NOT EXISTS periode_transaksi (
  PeriodeAwal DATE,
  PeriodeAkhir DATE,
  FgClosing CHAR(1) DEFAULT '0',
  fgudang CHAR(1) DEFAULT '0',
  FgStokOpname CHAR(1) DEFAULT '0'
);
-- The sources Chk_Saldo_Awal sums for the opening balances: invoices and their items (per kind),
-- returns, usage and rejects, with goods, units, suppliers and locations.
CREATE TABLE IF NOT EXISTS mbarang (reitmnmb VARCHAR(30), reffnmio VARCHAR(30));
CREATE TABLE IF NOT EXISTS mfsat (reonvkey VARCHAR(30), reonvunt DECIMAL(18,4) DEFAULT 1, reonvqty DECIMAL(18,4) DEFAULT 1);
ALTER TABLE msupplier ADD COLUMN IF NOT EXISTS refmnumb VARCHAR(30), ADD COLUMN IF NOT EXISTS nameABREV VARCHAR(50);
ALTER TABLE mlokasi ADD COLUMN IF NOT EXISTS reoutloc VARCHAR(30), ADD COLUMN IF NOT EXISTS reoutnam VARCHAR(100);
CREATE TABLE IF NOT EXISTS trinvoice (reinvkey VARCHAR(30), reinvdt DATE, reinvidt DATE, reinvnmb VARCHAR(30), reinvspl VARCHAR(30), reinvsyb VARCHAR(30));
CREATE TABLE IF NOT EXISTS tritem (reinvkey VARCHAR(30), reinvnmb VARCHAR(30), reinvitm VARCHAR(30), reinvsat VARCHAR(30), reinviqt DECIMAL(18,4) DEFAULT 0);
CREATE TABLE IF NOT EXISTS trinvoiceb LIKE trinvoice;
ALTER TABLE trinvoiceb ADD COLUMN IF NOT EXISTS reoutkey VARCHAR(30), ADD COLUMN IF NOT EXISTS reoutdt DATE, ADD COLUMN IF NOT EXISTS reoutidt DATE,
  ADD COLUMN IF NOT EXISTS reoutitm VARCHAR(30), ADD COLUMN IF NOT EXISTS reoutknm VARCHAR(30), ADD COLUMN IF NOT EXISTS reoutvno VARCHAR(30);
CREATE TABLE IF NOT EXISTS tritemb LIKE tritem;
ALTER TABLE tritemb ADD COLUMN IF NOT EXISTS reoutkey VARCHAR(30), ADD COLUMN IF NOT EXISTS reoutitm VARCHAR(30),
  ADD COLUMN IF NOT EXISTS reoutsat VARCHAR(30), ADD COLUMN IF NOT EXISTS reoutiqt DECIMAL(18,4) DEFAULT 0;
CREATE TABLE IF NOT EXISTS trinvoicem LIKE trinvoiceb;
ALTER TABLE trinvoicem ADD COLUMN IF NOT EXISTS reoutvno VARCHAR(30);
CREATE TABLE IF NOT EXISTS tritemm LIKE tritemb;
CREATE TABLE IF NOT EXISTS trinvoicenp LIKE trinvoicem;
CREATE TABLE IF NOT EXISTS tritemnp LIKE tritemb;
CREATE TABLE IF NOT EXISTS trinvoicerm LIKE trinvoice;
CREATE TABLE IF NOT EXISTS tritemrm LIKE tritem;
CREATE TABLE IF NOT EXISTS trinvoicet LIKE trinvoice;
CREATE TABLE IF NOT EXISTS tritemt LIKE tritem;
CREATE TABLE IF NOT EXISTS trinvoicek (reoutkey VARCHAR(30), reoutdt DATE, reoutidt DATE, reoutitm VARCHAR(30), reoutknm VARCHAR(30), reoutvno VARCHAR(30));
CREATE TABLE IF NOT EXISTS tritemk (reoutkey VARCHAR(30), reoutitm VARCHAR(30), reoutsat VARCHAR(30), reoutiqt DECIMAL(18,4) DEFAULT 0);
CREATE TABLE IF NOT EXISTS trretpurn (rerekkey VARCHAR(30), rereknmb VARCHAR(30), rereksyb VARCHAR(30), rerempdt DATE, rerempsp VARCHAR(30));
CREATE TABLE IF NOT EXISTS trretpurd (rerekkey VARCHAR(30), rereitem VARCHAR(30), rereunit VARCHAR(30), rereqty DECIMAL(18,4) DEFAULT 0);
CREATE TABLE IF NOT EXISTS trretreqd (rerekkey VARCHAR(30), reqditem VARCHAR(30), rereunit VARCHAR(30), rereqty DECIMAL(18,4) DEFAULT 0);
CREATE TABLE IF NOT EXISTS trretreqj (rerekkey VARCHAR(30), rerenmbr VARCHAR(30), rereqdt DATE, rerewhto VARCHAR(30), rerekjns VARCHAR(10));
CREATE TABLE IF NOT EXISTS trhusem (ruseknm VARCHAR(30), rusedat DATE, rusenik VARCHAR(30), rusetyp VARCHAR(10));
CREATE TABLE IF NOT EXISTS tritmusem (ruseknm VARCHAR(30), ruseitm VARCHAR(30), ruseunt VARCHAR(30), rusekwn DECIMAL(18,4) DEFAULT 0);
CREATE TABLE IF NOT EXISTS trhusr (ruseknm VARCHAR(30), rusedat DATE, rusenik VARCHAR(30));
CREATE TABLE IF NOT EXISTS tritemr (ruseknm VARCHAR(30), ruseitm VARCHAR(30), ruseunt VARCHAR(30), rusekwn DECIMAL(18,4) DEFAULT 0);
CREATE TABLE IF NOT EXISTS trmtrrjurn (rerejknm VARCHAR(30), rerejdat DATE, rerejnik VARCHAR(30));
CREATE TABLE IF NOT EXISTS trmtrrjurd (rerejknm VARCHAR(30), rerejitm VARCHAR(30), rerejunt VARCHAR(30), rerejkwn DECIMAL(18,4) DEFAULT 0);

-- FrmMskPrint --------------------------------------------------------------------------------------
-- Goods requests, with suppliers, goods categories and units.
CREATE TABLE IF NOT EXISTS masreqfrm (
  reqfmnoID VARCHAR(20),
  reqfrmtgl DATETIME,
  barnama VARCHAR(100),
  reqfmjml DECIMAL(18,4) DEFAULT 0,
  barberhgn VARCHAR(30),
  barminsto DECIMAL(18,4) DEFAULT 0,
  reqfrmjualdr VARCHAR(50),
  reqfrmkemperun VARCHAR(50),
  reqfrmhrgakh DECIMAL(18,2) DEFAULT 0,
  barmaksto DECIMAL(18,4) DEFAULT 0,
  reqhrgbeli DECIMAL(18,2) DEFAULT 0,
  barsatkode VARCHAR(20),
  reqfrmharga DECIMAL(18,2) DEFAULT 0,
  reqketerangan VARCHAR(200),
  suppokode VARCHAR(30),
  reqfrmbarkat VARCHAR(30),
  reqfrmsatkode VARCHAR(20),
  Keterangan VARCHAR(200)
);
CREATE TABLE IF NOT EXISTS fstsupplier (
  supkode VARCHAR(30),
  supnama VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS fstkatbarang (
  barkode VARCHAR(30),
  barkat VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS fstsatuan (
  satkode VARCHAR(20),
  satnama VARCHAR(50)
);
