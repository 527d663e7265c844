-- WELTEVIK master data: customers, suppliers, products and their units, prices and sets,
-- locations and salespersons, with the tables their print forms read. Columns are the ones the code
-- names; a table another file may also create gets its columns through ADD COLUMN IF NOT EXISTS.

-- FrmSales: salespersons per company (scomp).
CREATE TABLE IF NOT EXISTS sls (
  scomp VARCHAR(30) NOT NULL,
  scd VARCHAR(30) NOT NULL,
  snm VARCHAR(100),
  salmt1 VARCHAR(200),
  stlp VARCHAR(50),
  sts DATE,
  ssts VARCHAR(1),
  drem VARCHAR(200),
  wtbuat DATETIME,
  wbuat VARCHAR(30),
  wtubah DATETIME,
  wubah VARCHAR(30),
  PRIMARY KEY (scomp, scd)
);

-- FrmSalesPrint: the lines of an invoice.
CREATE TABLE IF NOT EXISTS invoicedetail (
  InvNo VARCHAR(30) NOT NULL,
  Descript VARCHAR(200),
  qty DECIMAL(18,2),
  price DECIMAL(18,2),
  Discount DECIMAL(18,2),
  Total DECIMAL(18,2) DEFAULT 0,
  Remarks VARCHAR(200)
);

-- FrmLokasi (save of a location) and FrmLokasiPrint / FrmLokasi's operator and machine checks.
CREATE TABLE IF NOT EXISTS rkplokasi (
  kodelok VARCHAR(30) NOT NULL,
  kodeunit VARCHAR(30),
  Namalokasi VARCHAR(100),
  Rem VARCHAR(200),
  Tipelokasi VARCHAR(10),
  diubah VARCHAR(30),
  tglUbah DATETIME
);
CREATE TABLE IF NOT EXISTS m_lokasi (
  cKode VARCHAR(30),
  cKet VARCHAR(200),
  Company VARCHAR(30),
  Kode_lokasi VARCHAR(30),
  Nama_Operator VARCHAR(100),
  Nama_Lokasi VARCHAR(100),
  UserE VARCHAR(30),
  TglE VARCHAR(30),
  Komputer VARCHAR(100)
);

-- FrmSupplier: the supplier a code (Npwp) loads, and the list (0001CM<CusKode>01SupD, CusKode
-- empty) as a view of it: column 1 the name, column 2 the code.
CREATE TABLE IF NOT EXISTS supplier (
  Npwp VARCHAR(30)
);
ALTER TABLE supplier
  ADD COLUMN IF NOT EXISTS Npwp VARCHAR(30),
  ADD COLUMN IF NOT EXISTS NamaSupplier VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Alamat VARCHAR(200),
  ADD COLUMN IF NOT EXISTS Kota VARCHAR(100),
  ADD COLUMN IF NOT EXISTS kodepos VARCHAR(20),
  ADD COLUMN IF NOT EXISTS NoTelephone VARCHAR(50),
  ADD COLUMN IF NOT EXISTS Fax VARCHAR(50),
  ADD COLUMN IF NOT EXISTS WebSupplier VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Email VARCHAR(100),
  ADD COLUMN IF NOT EXISTS PersonInCharge VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Country VARCHAR(50);
CREATE OR REPLACE VIEW `0001CM01SupD` AS
  SELECT 0 AS SupNo, NamaSupplier AS SupNama, Npwp AS SupKode, Alamat AS CustAddr,
         PersonInCharge AS CustPer, Kota AS CustKota, kodepos AS SupPos
  FROM supplier;

-- FrmSupplierPrint: suppliers with the party responsible for them.
CREATE TABLE IF NOT EXISTS sup1 (
  Uraian VARCHAR(100),
  Alamat VARCHAR(200),
  Penanggung_JWB VARCHAR(100),
  QSold DECIMAL(18,2),
  Qty1 DECIMAL(18,2),
  Qty2 DECIMAL(18,2),
  ASet DECIMAL(18,2),
  Sales DECIMAL(18,2),
  QPurch DECIMAL(18,2),
  AccCode VARCHAR(30),
  PtgCode VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS ptgsup (
  Kode VARCHAR(30) NOT NULL PRIMARY KEY,
  Uraian1 VARCHAR(100)
);

-- FrmCust: the customer a code loads (ATCust, also tbl_cust of the salesman flag), its delivery
-- addresses (Tabelalamat), the customer master the save writes and the addresses it writes.
CREATE TABLE IF NOT EXISTS atcust (
  custid VARCHAR(30) NOT NULL,
  compid VARCHAR(30) NOT NULL,
  custname VARCHAR(100),
  custaddr VARCHAR(200),
  custcity VARCHAR(100),
  custzip VARCHAR(20),
  custtilp VARCHAR(50),
  custfax VARCHAR(50),
  custweb VARCHAR(100),
  custemail VARCHAR(100),
  contpers VARCHAR(100),
  conthp VARCHAR(50),
  custnpwp VARCHAR(50),
  salespers VARCHAR(30),
  custin DATETIME,
  head_TOP INT DEFAULT 0,
  KenaBerikat INT DEFAULT 0,
  salesman TINYINT DEFAULT 0,
  PRIMARY KEY (custid, compid)
);
CREATE TABLE IF NOT EXISTS alamat_kirim (
  idalamat INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  kodenasabah VARCHAR(30),
  nama_alamat VARCHAR(100),
  attn VARCHAR(100),
  alamat VARCHAR(200),
  alamat2 VARCHAR(200),
  alamat3 VARCHAR(200),
  kode_pos VARCHAR(20),
  kode_pos2 VARCHAR(20),
  asal_alamat VARCHAR(100),
  no_telp VARCHAR(50),
  no_fax VARCHAR(50),
  point DECIMAL(10,2)
);
CREATE TABLE IF NOT EXISTS MCustomer (
  Cust VARCHAR(30) NOT NULL,
  Custname VARCHAR(100),
  Alamat VARCHAR(200),
  Kota VARCHAR(100),
  Kodepos VARCHAR(20),
  Telp VARCHAR(50),
  Fax VARCHAR(50),
  Web VARCHAR(100),
  Email VARCHAR(100),
  Contactperson VARCHAR(100),
  Nohp VARCHAR(50),
  Nippnpwp VARCHAR(50),
  Persen DECIMAL(10,2),
  Flag_Point INT,
  Sales VARCHAR(30),
  Tgl_gabung VARCHAR(10),
  Ket VARCHAR(200),
  DTOP INT,
  User_ID VARCHAR(30),
  Created DATETIME,
  Last_Updated_By VARCHAR(30),
  Last_Updated DATETIME,
  Kdtoko VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS appia_cust_addr (
  CustKode VARCHAR(30),
  CustPrsh INT,
  CustSeq INT DEFAULT 1,
  CustAddrType INT,
  CustAddress1 VARCHAR(200),
  CustCity VARCHAR(100),
  CustState VARCHAR(100),
  CustZipCode VARCHAR(20),
  CustPhone1 VARCHAR(50),
  CustPhone2 VARCHAR(50),
  CustFax VARCHAR(50),
  CustH_P VARCHAR(50),
  Fuserin VARCHAR(30),
  Fjamin DATETIME,
  Fuserup VARCHAR(30),
  Fjamup DATETIME
);

-- FrmCustPrint: the repair orders due today.
CREATE TABLE IF NOT EXISTS tr_order_repair (
  noso VARCHAR(30),
  nopo VARCHAR(30),
  kdsup VARCHAR(30) NOT NULL DEFAULT '',
  nmsup VARCHAR(100),
  nmitem VARCHAR(100),
  cabang VARCHAR(30),
  kdc VARCHAR(30),
  ncabang VARCHAR(100),
  pkb VARCHAR(30),
  berikutnya VARCHAR(30),
  ktp VARCHAR(30),
  kk VARCHAR(30),
  pajak VARCHAR(30),
  phone VARCHAR(50),
  bpb_order VARCHAR(30),
  qty_beli DECIMAL(18,2),
  tgl_estimate DATETIME
);

-- Products: FrmProdukUnit (NoProduk ... KodePT), FrmProduk's grid update (id_produk, nama_produk,
-- keterangan) and FrmProdukPrint (code ... store_code, with planform_data) read one table.
CREATE TABLE IF NOT EXISTS produk (
  NoProduk VARCHAR(30)
);
ALTER TABLE produk
  ADD COLUMN IF NOT EXISTS NoProduk VARCHAR(30),
  ADD COLUMN IF NOT EXISTS Nama VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Spec VARCHAR(100),
  ADD COLUMN IF NOT EXISTS NoSeri VARCHAR(50),
  ADD COLUMN IF NOT EXISTS Unit VARCHAR(20),
  ADD COLUMN IF NOT EXISTS Ystatus VARCHAR(10),
  ADD COLUMN IF NOT EXISTS KodePT VARCHAR(30),
  ADD COLUMN IF NOT EXISTS id_produk VARCHAR(30),
  ADD COLUMN IF NOT EXISTS nama_produk VARCHAR(100),
  ADD COLUMN IF NOT EXISTS keterangan VARCHAR(200),
  ADD COLUMN IF NOT EXISTS code VARCHAR(30),
  ADD COLUMN IF NOT EXISTS created_date DATETIME,
  ADD COLUMN IF NOT EXISTS last_updated_date DATETIME,
  ADD COLUMN IF NOT EXISTS deleted_date DATETIME,
  ADD COLUMN IF NOT EXISTS deleted_st INT DEFAULT 0,
  ADD COLUMN IF NOT EXISTS sort INT,
  ADD COLUMN IF NOT EXISTS active_st INT DEFAULT 1,
  ADD COLUMN IF NOT EXISTS planform_code VARCHAR(30),
  ADD COLUMN IF NOT EXISTS store_code VARCHAR(30);
CREATE TABLE IF NOT EXISTS produk_unit (
  KodePT VARCHAR(30) NOT NULL,
  NoProduk VARCHAR(30) NOT NULL,
  NoUrut INT NOT NULL,
  Unit VARCHAR(20),
  Faktor DECIMAL(18,4),
  TglUser DATETIME,
  UserID VARCHAR(30),
  TglGanti DATETIME,
  StaffGanti VARCHAR(30),
  PRIMARY KEY (KodePT, NoProduk, NoUrut)
);
CREATE TABLE IF NOT EXISTS planform_data (
  code VARCHAR(30) NOT NULL PRIMARY KEY,
  name VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS tbm_produk (
  vcProdukNm VARCHAR(100),
  vnHarga1 DECIMAL(18,2),
  vnHarga2 DECIMAL(18,2),
  vnHarga3 DECIMAL(18,2),
  chVal VARCHAR(30),
  NmUser VARCHAR(30)
);

-- FrmProduk: products with their price flags, categories (ref_jenis_produk) and types
-- (ref_kategori_produk, by the category name).
CREATE TABLE IF NOT EXISTS tbproduk_price (
  no_produk VARCHAR(30) NOT NULL,
  nama VARCHAR(100),
  kategori VARCHAR(100),
  stuan VARCHAR(20),
  tipe VARCHAR(100),
  min_stok DECIMAL(18,2),
  setengah_jadi INT,
  aktif INT,
  PPN INT
);
CREATE TABLE IF NOT EXISTS ref_jenis_produk (
  JNS_PROD_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  JNS_PROD_NAMA VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS ref_kategori_produk (
  PROD_KTGR_ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  PROD_JNS_PROD_ID VARCHAR(100),
  PROD_KTGR_NAMA VARCHAR(100)
);

-- FrmProdukPrice: price lists and their tiers per product code (Kd_Produk).
CREATE TABLE IF NOT EXISTS tbl_produk_harga (
  idHarga INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  fVersi VARCHAR(100),
  fNote VARCHAR(30),
  CoID VARCHAR(30),
  fDate DATE,
  `DateTime` DATETIME
);
CREATE TABLE IF NOT EXISTS HargaProduk (
  Kd_Produk VARCHAR(30) NOT NULL,
  IdHarga INT NOT NULL,
  Qty DECIMAL(18,2),
  Uraian VARCHAR(100),
  Satuan VARCHAR(20),
  Harga DECIMAL(18,2),
  PRIMARY KEY (Kd_Produk, IdHarga)
);

-- FrmProdukPricePrint: a branch's products with their branch.
CREATE TABLE IF NOT EXISTS mcabang (
  IDCabang VARCHAR(30) NOT NULL PRIMARY KEY,
  NamaCabang VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS mproduk (
  IDCabang VARCHAR(30),
  ItemCode VARCHAR(30),
  ItemName VARCHAR(100),
  ItemDescription VARCHAR(200),
  GroupName VARCHAR(100),
  Price DECIMAL(18,2),
  IsHavingSN TINYINT(1) DEFAULT 0,
  IsActive TINYINT(1) DEFAULT 1,
  ItemSpec1 VARCHAR(100),
  ItemSpec2 VARCHAR(100),
  Lastupdate DATETIME,
  UpdateBy VARCHAR(30),
  DeletedState INT DEFAULT 0
);

-- FrmProdukSet: sets and their items (ProdukItemSet), the set lists (itemset, itemsetdet), the
-- product data a browse lists, a set's production items, the item classification.
CREATE TABLE IF NOT EXISTS ProdukItemSet (
  CabangID VARCHAR(30),
  ProdukSetID VARCHAR(30),
  ProdukItemID VARCHAR(30),
  qty DECIMAL(18,2),
  Produksetitemstatus VARCHAR(20),
  UserID VARCHAR(30),
  TglInput DATETIME
);
CREATE TABLE IF NOT EXISTS itemset (
  ItemSetNum VARCHAR(30),
  RefItemNum VARCHAR(30),
  Quantity DECIMAL(18,2)
);
CREATE TABLE IF NOT EXISTS itemsetdet (
  ItemSetNum VARCHAR(30),
  RefItemNum VARCHAR(30),
  Item_Description VARCHAR(200),
  Stock DECIMAL(18,2),
  Quantity DECIMAL(18,2)
);
CREATE TABLE IF NOT EXISTS produk_data (
  ItemNo VARCHAR(30),
  ItemName VARCHAR(100),
  Quantity DECIMAL(18,2),
  RefItemNum VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS itemproduksi (
  bh_kode VARCHAR(30),
  kodeitem VARCHAR(30),
  item VARCHAR(100),
  bahan VARCHAR(100),
  qty DECIMAL(18,2),
  uom VARCHAR(20),
  keterangan VARCHAR(200)
);
CREATE TABLE IF NOT EXISTS produk_group (
  kode VARCHAR(30),
  kode_group VARCHAR(30),
  produk VARCHAR(100),
  lokasi VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS produk_group_item (
  kode_group VARCHAR(30),
  kode_cabang VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS pa_cabang (
  kode VARCHAR(30) NOT NULL PRIMARY KEY,
  nama VARCHAR(100)
);

-- FrmProdukSetPrint: the sets of a company.
CREATE TABLE IF NOT EXISTS ms_mstr (
  comp_cd VARCHAR(30),
  set_no VARCHAR(30),
  div_nm VARCHAR(100),
  prod_cd VARCHAR(30),
  prod_nm VARCHAR(100),
  set_desc VARCHAR(200),
  qty DECIMAL(18,2),
  satuan VARCHAR(20)
);
