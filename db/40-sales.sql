-- WELTEVIK sales: customer orders (FrmCO, FrmCOClose, FrmCOPrint) and delivery notes (FrmSJ, FrmSJSet,
-- FrmSJPrint). The tables and columns the forms name in plain text, and the procedures they call.

-- FrmCO --------------------------------------------------------------------------------------------
-- Branches: Load shows the branch choice when the first row's IDCab is 1 or more.
CREATE TABLE IF NOT EXISTS mcab (
  IDCab INT NOT NULL PRIMARY KEY,
  Kdcab VARCHAR(10),
  NamaCab VARCHAR(100),
  KotaCab VARCHAR(100),
  AlamatCab VARCHAR(200)
);

-- Units of a product, for PUnit (SP_Get_Uom).
CREATE TABLE IF NOT EXISTS uom (
  Kode_Prd VARCHAR(30) NOT NULL,
  Unit_Nm VARCHAR(30) NOT NULL,
  Def_Sat DECIMAL(18,4) DEFAULT 1,
  PRIMARY KEY (Kode_Prd, Unit_Nm)
);

DROP PROCEDURE IF EXISTS SP_Get_Uom;
CREATE PROCEDURE SP_Get_Uom(IN prod VARCHAR(30))
  SELECT Unit_Nm, Def_Sat FROM uom WHERE Kode_Prd = prod ORDER BY Def_Sat DESC, Unit_Nm;

-- The order FTampil1 loads: header, lines (with the goods) and schedule, by number and year.
CREATE TABLE IF NOT EXISTS titip_order (
  no_trans VARCHAR(20) NOT NULL,
  tahun VARCHAR(4) NOT NULL,
  tgl_masuk DATETIME,
  ket VARCHAR(200),
  po VARCHAR(50),
  tgl_deadline DATETIME,
  id_cus VARCHAR(30),
  id_sales VARCHAR(30),
  keterangan VARCHAR(200),
  sttj VARCHAR(10),
  jenis VARCHAR(30),
  lama SMALLINT DEFAULT 0,
  dp DECIMAL(18,2) DEFAULT 0,
  Disc DECIMAL(18,2) DEFAULT 0,
  disc_add DECIMAL(18,2) DEFAULT 0,
  id_cabang VARCHAR(10),
  deleted_by VARCHAR(30),
  PRIMARY KEY (no_trans, tahun)
);

CREATE TABLE IF NOT EXISTS brg (
  ID_brg INT NOT NULL PRIMARY KEY,
  no_brg VARCHAR(30),
  nm_brg VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS titip_order_dtl (
  no_trans VARCHAR(20) NOT NULL,
  tahun VARCHAR(4) NOT NULL,
  ID_brg INT NOT NULL,
  addr VARCHAR(100),
  pcs DECIMAL(18,2) DEFAULT 0,
  isi VARCHAR(30),
  unit VARCHAR(30),
  jml DECIMAL(18,2) DEFAULT 0,
  harga DECIMAL(18,2) DEFAULT 0,
  disc DECIMAL(18,2) DEFAULT 0,
  disc_add DECIMAL(18,2) DEFAULT 0,
  Subtot_Disc DECIMAL(18,2) DEFAULT 0,
  Subtot_DAdd DECIMAL(18,2) DEFAULT 0,
  nett DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS titip_order_jadwal (
  no_trans VARCHAR(20) NOT NULL,
  tahun VARCHAR(4) NOT NULL,
  ket VARCHAR(100),
  pcs DECIMAL(18,2) DEFAULT 0,
  qty DECIMAL(18,2) DEFAULT 0,
  nm_user VARCHAR(30)
);

-- Customer addresses, for pAddr.
CREATE TABLE IF NOT EXISTS dtlist (
  KD_LIST VARCHAR(30) NOT NULL,
  NM_LIST VARCHAR(100),
  Alamat1 VARCHAR(200),
  Kota VARCHAR(100),
  Telepon VARCHAR(50),
  JnsStock INT DEFAULT 0,
  Keterangan VARCHAR(200)
);

-- The save (BtnSave_Click): the sale, its lines, the receivable, the cash entry and the order link.
CREATE TABLE IF NOT EXISTS t_sales (
  Kode_Cab VARCHAR(10) NOT NULL,
  no_sales VARCHAR(20) NOT NULL,
  user_p VARCHAR(30),
  tgl_update DATE,
  tgl_penj DATE,
  jatuh_tempo DATE,
  alamat_kirim VARCHAR(200),
  no_order INT DEFAULT 0,
  id_customer VARCHAR(30),
  id_sales VARCHAR(30),
  nm_sales VARCHAR(100),
  keterangan VARCHAR(200),
  top VARCHAR(10),
  tgl_kirim DATE,
  lama INT DEFAULT 0,
  jenis VARCHAR(30),
  dp DECIMAL(18,2) DEFAULT 0,
  Disc_B DECIMAL(18,2) DEFAULT 0,
  Disc_C DECIMAL(18,2) DEFAULT 0,
  total DECIMAL(18,2) DEFAULT 0,
  Status VARCHAR(20),
  PRIMARY KEY (Kode_Cab, no_sales)
);

CREATE TABLE IF NOT EXISTS t_salesdetail (
  kode_cab VARCHAR(10) NOT NULL,
  no_sales VARCHAR(20) NOT NULL,
  id_barang VARCHAR(20) NOT NULL,
  user_p VARCHAR(30),
  tgl_update DATE,
  id_jual VARCHAR(30),
  harga1 DECIMAL(18,2) DEFAULT 0,
  kd_produk VARCHAR(30),
  disc_a DECIMAL(18,2) DEFAULT 0,
  dpp DECIMAL(18,2) DEFAULT 0,
  ppn DECIMAL(18,2) DEFAULT 0,
  kd_aks VARCHAR(30),
  Status VARCHAR(20),
  PRIMARY KEY (kode_cab, no_sales, id_barang)
);

CREATE TABLE IF NOT EXISTS t_piutang (
  Kode_Cab VARCHAR(10) NOT NULL,
  no_sales VARCHAR(20) NOT NULL,
  Status VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS t_kas (
  Kode_Cab VARCHAR(10) NOT NULL,
  no_sales VARCHAR(20) NOT NULL,
  Status VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS t_order (
  Kode_Cab VARCHAR(10) NOT NULL,
  no_sales VARCHAR(20) NOT NULL
);

-- The row save (PSavedBaris): order lines and order header.
CREATE TABLE IF NOT EXISTS cordet (
  Kodeordet VARCHAR(30),
  KodeAsli VARCHAR(30),
  Pcsordet VARCHAR(30),
  Satuanh1ordet DECIMAL(18,2) DEFAULT 0,
  Disc1ordet DECIMAL(18,2) DEFAULT 0,
  diskon1ordet DECIMAL(18,2) DEFAULT 0,
  Ppnordet INT DEFAULT 0,
  NettoKoreksiOrdet INT DEFAULT 0
);

CREATE TABLE IF NOT EXISTS co (
  Kodeco VARCHAR(30) NOT NULL PRIMARY KEY,
  Tanggal VARCHAR(20),
  Pelanggan VARCHAR(100),
  kodepelanggan VARCHAR(30),
  kodeSales VARCHAR(30),
  Sales VARCHAR(100),
  KodeAddr VARCHAR(30),
  Tanggal2 VARCHAR(20),
  Terbilang VARCHAR(200),
  PO VARCHAR(50),
  Abjad1 VARCHAR(30),
  Abjad2 VARCHAR(30),
  Abjad3 VARCHAR(30),
  Kurs1 DECIMAL(18,2) DEFAULT 0,
  Kurs2 DECIMAL(18,2) DEFAULT 0,
  Kurs3 DECIMAL(18,2) DEFAULT 0,
  proses INT DEFAULT 0,
  TglAkhir2 VARCHAR(20),
  NettoKoreksi DECIMAL(18,2) DEFAULT 0,
  Nett VARCHAR(30),
  `Value` VARCHAR(10),
  Penerima VARCHAR(100)
);

-- Schedule rows the schedule grid deletes.
CREATE TABLE IF NOT EXISTS NLOADCTR (
  FFID VARCHAR(30),
  FDONO INT,
  FRITASE INT,
  FTRUCKSHIP VARCHAR(30),
  FUNIT VARCHAR(30)
);

-- The order's header procedures (PsimpanHeader): the order control row, the order lines
-- (TCOO, read through the query text sp_COO is given) and the header totals.
CREATE TABLE IF NOT EXISTS tcontrolpcl (
  trno VARCHAR(20) NOT NULL PRIMARY KEY,
  cAddr VARCHAR(200),
  cdisce DECIMAL(18,2) DEFAULT 0,
  cDP DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS TCOO (
  txnO VARCHAR(20) NOT NULL,
  cIDA INT NOT NULL,
  cTotal DECIMAL(18,2) DEFAULT 0,
  cDisc DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS tcoheader (
  trno VARCHAR(20) NOT NULL PRIMARY KEY,
  kind VARCHAR(10),
  disch DECIMAL(18,2) DEFAULT 0,
  brcph DECIMAL(18,2) DEFAULT 0,
  dp DECIMAL(18,2) DEFAULT 0,
  pc VARCHAR(100)
);

DROP PROCEDURE IF EXISTS sp_CONTROLPCL;
CREATE PROCEDURE sp_CONTROLPCL(IN ppnenable VARCHAR(10), IN trno VARCHAR(20), IN trc VARCHAR(10), IN pc VARCHAR(100))
  SELECT cAddr, cdisce, cDP FROM tcontrolpcl WHERE tcontrolpcl.trno = trno;

DELIMITER //
DROP PROCEDURE IF EXISTS sp_COO //
CREATE PROCEDURE sp_COO(IN vert VARCHAR(20), IN blank VARCHAR(20), IN trc VARCHAR(10), IN query TEXT, IN pc VARCHAR(100))
BEGIN
  SET @coo_query = query;
  PREPARE coo_stmt FROM @coo_query;
  EXECUTE coo_stmt;
  DEALLOCATE PREPARE coo_stmt;
END //
DELIMITER ;

DROP PROCEDURE IF EXISTS sp_MGCRYHROCRD;
CREATE PROCEDURE sp_MGCRYHROCRD(IN disch VARCHAR(30), IN brcph VARCHAR(30), IN dp VARCHAR(30), IN kind VARCHAR(10), IN pc VARCHAR(100), IN trno VARCHAR(20))
  REPLACE INTO tcoheader (trno, kind, disch, brcph, dp, pc) VALUES (trno, kind, disch, brcph, dp, pc);

-- FrmCOClose: the C.O.A list and its lock.
CREATE TABLE IF NOT EXISTS tbl_coa (
  `close` TINYINT(1) DEFAULT 0,
  id_coa VARCHAR(30) NOT NULL PRIMARY KEY,
  nm_coa VARCHAR(100),
  type_coa VARCHAR(30),
  `No.Part` VARCHAR(30),
  fin VARCHAR(30),
  type_heavy VARCHAR(30),
  rec VARCHAR(10),
  stost DECIMAL(18,2) DEFAULT 0,
  last_ed VARCHAR(30),
  min_st DECIMAL(18,2) DEFAULT 0
);

-- FrmCOPrint: the verification forms printed from CoCd to CoCd.
CREATE TABLE IF NOT EXISTS tr_coout1 (
  CoCd INT NOT NULL PRIMARY KEY,
  Cnt INT DEFAULT 0,
  TglVerf INT DEFAULT 0,
  BNo_Verf VARCHAR(30),
  BCust VARCHAR(100),
  BName VARCHAR(100),
  SC_Tag VARCHAR(30),
  No_Suplier VARCHAR(30),
  KnNmr10 VARCHAR(30),
  NmBrng VARCHAR(100),
  Bahan VARCHAR(100),
  No1 VARCHAR(30),
  No_noIes VARCHAR(30),
  LNo27 VARCHAR(30),
  Qty_Sat DECIMAL(18,2) DEFAULT 0,
  MeaN VARCHAR(30),
  HrgSat DECIMAL(18,2) DEFAULT 0,
  TnkUkurn DECIMAL(18,2) DEFAULT 0,
  KursVal DECIMAL(18,2) DEFAULT 0,
  TnkRupiah DECIMAL(18,2) DEFAULT 0,
  TnkTarif DECIMAL(18,2) DEFAULT 0,
  JnsBrng VARCHAR(30),
  No_Jns VARCHAR(30),
  Remark VARCHAR(200)
);

-- FrmSJ --------------------------------------------------------------------------------------------
-- Load: locations and the print setting.
CREATE TABLE IF NOT EXISTS tlokasi (
  falocode VARCHAR(30) NOT NULL PRIMARY KEY,
  faloname VARCHAR(100),
  falokasi VARCHAR(1) DEFAULT '0'
);

CREATE TABLE IF NOT EXISTS tsetup (
  falevel VARCHAR(10) NOT NULL PRIMARY KEY,
  fstatsj INT DEFAULT 1
);
INSERT IGNORE INTO tsetup (falevel, fstatsj) VALUES ('1', 1);

-- The note FTampil1 loads: header and lines.
CREATE TABLE IF NOT EXISTS tr_sj (
  sj_no VARCHAR(20) NOT NULL,
  sj_comp VARCHAR(10) NOT NULL,
  sj_date DATETIME,
  sj_cusid VARCHAR(30),
  sj_addr VARCHAR(30),
  sj_cocd VARCHAR(20),
  sj_nopol VARCHAR(20),
  sj_descp VARCHAR(200),
  sj_inv_no VARCHAR(20),
  sj_amount DECIMAL(18,2) DEFAULT 0,
  sj_GrandTotal DECIMAL(18,2) DEFAULT 0,
  sj_Vat DECIMAL(18,2) DEFAULT 0,
  sj_status VARCHAR(10),
  PRIMARY KEY (sj_no, sj_comp)
);

CREATE TABLE IF NOT EXISTS tr_sjdt (
  sjd_doc VARCHAR(20) NOT NULL,
  sjd_comp VARCHAR(10) NOT NULL,
  sjd_row INT NOT NULL,
  sjd_itemid_a VARCHAR(30),
  sjd_item VARCHAR(100),
  it_unit VARCHAR(20),
  sjd_qty DECIMAL(18,2) DEFAULT 0,
  sjd_price DECIMAL(18,2) DEFAULT 0,
  sjd_amount DECIMAL(18,2) DEFAULT 0,
  sjd_remark VARCHAR(200),
  sjd_batchno VARCHAR(30),
  sjd_expired DATE,
  sjd_taxcode VARCHAR(10),
  sjd_taxprc DECIMAL(18,2) DEFAULT 0,
  sjd_taxamount DECIMAL(18,2) DEFAULT 0,
  sjd_discprc DECIMAL(18,2) DEFAULT 0,
  sjd_discamount DECIMAL(18,2) DEFAULT 0,
  sjd_invqty DECIMAL(18,2) DEFAULT 0,
  sjd_unit_stuffing1 DECIMAL(18,2) DEFAULT 0,
  sjd_volume DECIMAL(18,2) DEFAULT 0,
  sjd_price_total DECIMAL(18,2) DEFAULT 0,
  sjd_price_satuan DECIMAL(18,2) DEFAULT 0,
  PRIMARY KEY (sjd_doc, sjd_comp, sjd_row)
);

-- The customer's requests, listed by pAddr.
CREATE TABLE IF NOT EXISTS customer_request (
  integrated_req_id VARCHAR(30) NOT NULL PRIMARY KEY,
  customer_id VARCHAR(30),
  item_code VARCHAR(30),
  Description VARCHAR(200),
  height DECIMAL(18,2) DEFAULT 0,
  width DECIMAL(18,2) DEFAULT 0,
  Unit VARCHAR(20),
  qty DECIMAL(18,2) DEFAULT 0
);

DROP PROCEDURE IF EXISTS Customer_Request_View;
CREATE PROCEDURE Customer_Request_View(IN reqid VARCHAR(30), IN cus VARCHAR(30))
  SELECT item_code, Description, height, width, Unit, qty, integrated_req_id FROM customer_request
   WHERE customer_id = cus AND (reqid = '' OR integrated_req_id = reqid) ORDER BY integrated_req_id;

-- The sales note totals (FCheckTotal) and the stock and assembly product lists (FTampilProduk).
CREATE TABLE IF NOT EXISTS mjual (
  MJBNO VARCHAR(20) NOT NULL PRIMARY KEY,
  MJBTGL DATETIME,
  MJBTYPE VARCHAR(10),
  MJBDISCOUNT DECIMAL(18,2) DEFAULT 0,
  MJBPPN DECIMAL(18,2) DEFAULT 0,
  MJBPROSENPPN DECIMAL(18,2) DEFAULT 0,
  MJBQTY DECIMAL(18,2) DEFAULT 0,
  MJBTOT DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS mpl (
  MPLCODE VARCHAR(30) NOT NULL PRIMARY KEY,
  MPLCOA VARCHAR(30),
  MPLTYPE VARCHAR(10),
  MPLNO VARCHAR(20),
  MPLPRICERETASLI DECIMAL(18,2) DEFAULT 0
);

DROP PROCEDURE IF EXISTS SP_TOTAL_SJ_RETTER;
CREATE PROCEDURE SP_TOTAL_SJ_RETTER(IN trno VARCHAR(20), IN usr VARCHAR(30))
  SELECT j.MJBTGL, j.MJBTYPE, j.MJBDISCOUNT, j.MJBPPN, j.MJBPROSENPPN, j.MJBQTY, IFNULL(p.MPLPRICERETASLI, 0) AS MPLPRICERETASLI
    FROM mjual j LEFT JOIN mpl p ON p.MPLNO = j.MJBNO WHERE j.MJBNO = trno;

DELIMITER //
DROP PROCEDURE IF EXISTS SP_UPDATE_NOTA_JUAL_SO //
CREATE PROCEDURE SP_UPDATE_NOTA_JUAL_SO(IN p_sql TEXT, IN usr VARCHAR(30), IN trno VARCHAR(20), IN nom VARCHAR(30))
BEGIN
  -- The caller sends the SET part for the note; it is applied to that note only.
  SET @nota_sql = CONCAT(p_sql, ' WHERE MJBNO = ', QUOTE(trno));
  PREPARE nota_stmt FROM @nota_sql;
  EXECUTE nota_stmt;
  DEALLOCATE PREPARE nota_stmt;
END //
DELIMITER ;

DROP PROCEDURE IF EXISTS SP_TAMPIL_MANPILSTOCK_RETTER;
CREATE PROCEDURE SP_TAMPIL_MANPILSTOCK_RETTER(IN item VARCHAR(30), IN usr VARCHAR(30))
  SELECT MPLCOA, MPLCODE FROM mpl WHERE MPLCODE = item AND MPLTYPE = 'STOCK';

DROP PROCEDURE IF EXISTS SP_TAMPIL_MANPILASSY_RETTER;
CREATE PROCEDURE SP_TAMPIL_MANPILASSY_RETTER(IN item VARCHAR(30), IN usr VARCHAR(30))
  SELECT MPLCOA, MPLCODE FROM mpl WHERE MPLCODE = item AND MPLTYPE = 'ASSY';

-- Order lines, goods and warehouses (FTampilProdukCO).
CREATE TABLE IF NOT EXISTS tdetail (
  noso INT NOT NULL,
  iditem INT NOT NULL,
  idgudang INT,
  statbrg INT DEFAULT 0,
  statco INT DEFAULT 0,
  qtyso DECIMAL(18,2) DEFAULT 0,
  qtyco DECIMAL(18,2) DEFAULT 0,
  satuan VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS mstbarang (
  iditem INT NOT NULL PRIMARY KEY,
  item VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS tgudang (
  idgudang INT NOT NULL PRIMARY KEY,
  gudang VARCHAR(100),
  kod VARCHAR(10)
);

-- The lookups of FBrw: customers, goods and warehouses.
CREATE TABLE IF NOT EXISTS thcust (
  kdc1 VARCHAR(30) NOT NULL PRIMARY KEY,
  nmcust VARCHAR(100),
  almt VARCHAR(200),
  almt2 VARCHAR(200),
  nmsales VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS thbarang (
  kodebrg VARCHAR(30) NOT NULL PRIMARY KEY,
  namabrg VARCHAR(100),
  ketleng VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS thgdg (
  kodegudang VARCHAR(30) NOT NULL PRIMARY KEY,
  namagudang VARCHAR(100)
);

-- The save (Simpan): note header, note lines and the order status. The per-period delivery
-- orders tdo<yyyy>_<MM> are named by the period and not created here.
CREATE TABLE IF NOT EXISTS tsj (
  Prd VARCHAR(10),
  Cab VARCHAR(10) NOT NULL,
  No_Id INT NOT NULL,
  Tgl2 VARCHAR(20),
  CO_Id INT DEFAULT 0,
  Addr VARCHAR(200),
  Kts VARCHAR(100),
  Plat VARCHAR(20),
  Ket VARCHAR(200),
  Supir VARCHAR(100),
  Jarak DECIMAL(18,2) DEFAULT 0,
  Berat DECIMAL(18,2) DEFAULT 0,
  ongkos DECIMAL(18,2) DEFAULT 0,
  Batal INT DEFAULT 0,
  PRIMARY KEY (Cab, No_Id)
);

CREATE TABLE IF NOT EXISTS tdetsj (
  Cab VARCHAR(10) NOT NULL,
  SJ_Id INT,
  No_Id INT,
  Prd VARCHAR(10),
  Kd VARCHAR(30),
  Kd_Id VARCHAR(30),
  DO_Id VARCHAR(30),
  PNG_Id VARCHAR(30),
  Pro_Id VARCHAR(30),
  CO_Id INT,
  Qty1 DECIMAL(18,2) DEFAULT 0,
  Isb VARCHAR(30),
  QtyAll DECIMAL(18,2) DEFAULT 0,
  JB_Id VARCHAR(30),
  SatBantu DECIMAL(18,2) DEFAULT 0,
  SatBahan DECIMAL(18,2) DEFAULT 0,
  Hrg1 DECIMAL(18,2) DEFAULT 0,
  Hrg2 DECIMAL(18,2) DEFAULT 0,
  Hrg3 DECIMAL(18,2) DEFAULT 0,
  OK_Id VARCHAR(30),
  Mtkr_Id VARCHAR(30),
  Ket1 VARCHAR(200),
  Ket2 VARCHAR(200),
  Ket3 VARCHAR(200),
  Kd2 VARCHAR(30)
);

CREATE TABLE IF NOT EXISTS tco (
  Cab VARCHAR(10) NOT NULL,
  CO_Id INT NOT NULL,
  Status INT DEFAULT 0,
  PRIMARY KEY (Cab, CO_Id)
);

-- The row save (PSavedBaris): note header, note lines and the order balance.
CREATE TABLE IF NOT EXISTS tbl_SJ (
  kdcomp VARCHAR(30),
  usr VARCHAR(30),
  kd VARCHAR(10) NOT NULL,
  no_sj INT NOT NULL,
  tgl_sj VARCHAR(20),
  co INT DEFAULT 0,
  satno VARCHAR(30),
  address VARCHAR(200),
  plat VARCHAR(20),
  ket VARCHAR(200),
  cust VARCHAR(100),
  awal INT DEFAULT 0,
  akhir INT DEFAULT 0,
  omz DECIMAL(18,2) DEFAULT 0,
  PRIMARY KEY (kd, no_sj)
);

CREATE TABLE IF NOT EXISTS tbl_SJ_dtl (
  kdcomp VARCHAR(30),
  usr VARCHAR(30),
  kd VARCHAR(10) NOT NULL,
  no_sj INT NOT NULL,
  seq INT NOT NULL,
  nmmtuang VARCHAR(100),
  kdprd VARCHAR(30),
  unit VARCHAR(20),
  qty DECIMAL(18,2) DEFAULT 0,
  nmprd VARCHAR(100),
  jmlprd DECIMAL(18,2) DEFAULT 0,
  satket VARCHAR(100),
  krtpngms VARCHAR(100),
  rate DECIMAL(18,2) DEFAULT 0,
  amt1 DECIMAL(18,2) DEFAULT 0,
  kmpnstk2 DECIMAL(18,2) DEFAULT 0,
  specification VARCHAR(200),
  spc2 VARCHAR(200),
  spc3 VARCHAR(200),
  spc4 VARCHAR(200),
  po VARCHAR(50),
  kmpnstk DECIMAL(18,2) DEFAULT 0,
  kombinasi VARCHAR(100)
);

CREATE TABLE IF NOT EXISTS tbl_co (
  kdcomp VARCHAR(30),
  usr VARCHAR(30),
  kd VARCHAR(10) NOT NULL,
  no_co INT NOT NULL,
  seq INT NOT NULL,
  sisa DECIMAL(18,2) DEFAULT 0,
  stssj INT DEFAULT 0,
  PRIMARY KEY (kd, no_co, seq)
);

-- The row delete: the note lines, the stock postings, the order lines and the note status.
CREATE TABLE IF NOT EXISTS SuratJalan3 (
  Kode_Perush VARCHAR(10) NOT NULL,
  NID_SJual3 INT NOT NULL,
  NID INT NOT NULL,
  NKode VARCHAR(30),
  Ket VARCHAR(200),
  NQty DECIMAL(18,2) DEFAULT 0,
  NSatuan VARCHAR(20),
  NHargaJ DECIMAL(18,2) DEFAULT 0,
  NPoint DECIMAL(18,2) DEFAULT 0,
  NSK VARCHAR(30)
);

CREATE TABLE IF NOT EXISTS StokUpd (
  Kode_Perush VARCHAR(10) NOT NULL,
  NID_Trn INT NOT NULL,
  NKode VARCHAR(30),
  NQty DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS SuratJalan2 (
  Kode_Perush VARCHAR(10) NOT NULL,
  NID_Trn INT NOT NULL,
  NID INT NOT NULL,
  NKode VARCHAR(30),
  NSK VARCHAR(30),
  Sisa DECIMAL(18,2) DEFAULT 0,
  PotF DECIMAL(18,2) DEFAULT 0,
  Total DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS SuratJalan4 (
  Kode_Perush VARCHAR(10) NOT NULL,
  NID_SJual4 INT NOT NULL,
  Status INT DEFAULT 0
);

-- Units of the goods (PUnit).
CREATE TABLE IF NOT EXISTS tbl_produk (
  Tipe VARCHAR(30) NOT NULL,
  Unit1 VARCHAR(20),
  Unit2 DECIMAL(18,4) DEFAULT 0
);

-- The history row FrmSJ writes when FrmSJSet hands a line back.
CREATE TABLE IF NOT EXISTS t_history (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  idcustomer VARCHAR(100),
  keterangan TEXT
);

-- FrmSJ_ (FTampilCO): the notes of an order, their goods, the order and the buyer's addresses.
CREATE TABLE IF NOT EXISTS All_sj (
  NoTrans VARCHAR(20) NOT NULL PRIMARY KEY,
  JnSJ VARCHAR(10),
  CusTrNo VARCHAR(20),
  SJNo VARCHAR(20),
  TglSJ DATETIME,
  Addr VARCHAR(200),
  DiscP DECIMAL(18,2) DEFAULT 0,
  HrgTot DECIMAL(18,2) DEFAULT 0,
  PTmby DECIMAL(18,2) DEFAULT 0,
  PPNP DECIMAL(18,2) DEFAULT 0,
  KdLok VARCHAR(10),
  HrgBrt DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS All_sjItm (
  NoTrans VARCHAR(20) NOT NULL,
  KodeBrg VARCHAR(30),
  BarangID INT,
  Qty DECIMAL(18,2) DEFAULT 0,
  HrgTot DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS ICT_Main (
  CNo VARCHAR(20) NOT NULL PRIMARY KEY,
  CCode VARCHAR(30),
  NMECO VARCHAR(100),
  NMSTL VARCHAR(100),
  KdLok VARCHAR(10)
);

CREATE TABLE IF NOT EXISTS BuyAddress (
  MemberNo VARCHAR(30) NOT NULL,
  AddrCode VARCHAR(30) NOT NULL,
  AddrName VARCHAR(200)
);

-- FrmSJPrint: departments, and the notes (a), their lines (c) and their links (d) of form 01.
CREATE TABLE IF NOT EXISTS mdept (
  cdept VARCHAR(30) NOT NULL PRIMARY KEY,
  ndept INT DEFAULT 0
);

CREATE TABLE IF NOT EXISTS fajual01a (
  JualNo VARCHAR(20) NOT NULL,
  JualNo1 VARCHAR(20),
  JualNo2 VARCHAR(20),
  TRStat INT DEFAULT 0,
  JualDate VARCHAR(20),
  GdgCust VARCHAR(100),
  Kepada VARCHAR(100),
  Fkt1 VARCHAR(100),
  Fkt2 VARCHAR(100),
  JualPrn VARCHAR(100),
  SalesNm VARCHAR(100),
  DriverNm VARCHAR(100),
  LokasiNm VARCHAR(100),
  BrgNm VARCHAR(100),
  QtyNt DECIMAL(18,2) DEFAULT 0,
  StatShip VARCHAR(30),
  Info1 VARCHAR(100),
  Info2 VARCHAR(100),
  Info3 VARCHAR(100),
  Src1 VARCHAR(30),
  MngUs VARCHAR(100),
  Ket1 VARCHAR(200),
  SubTtl DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS fajual01c (
  JualNo VARCHAR(20) NOT NULL,
  SrNo INT NOT NULL,
  BrgNm VARCHAR(100),
  QtyNt DECIMAL(18,2) DEFAULT 0,
  Src1 VARCHAR(30)
);

CREATE TABLE IF NOT EXISTS fajual01d (
  FkJualNo VARCHAR(20) NOT NULL,
  JualNo1 VARCHAR(20),
  JualNo2 VARCHAR(20)
);

-- FrmSJSet: the units list it loads first.
CREATE TABLE IF NOT EXISTS tb_satuan (
  UnitNama VARCHAR(30) NOT NULL PRIMARY KEY,
  UnitSymbol VARCHAR(10)
);
