-- WELTEVIK admin forms: company, login change (X_login), users' groups and their branches and
-- rights, branches (rekanan) and their addresses, backup (ExelVPN) and the monthly closing.

-- FrmCompany: the columns of the ID=1 row (db/00-core.sql makes the table and the row).
ALTER TABLE Company
  ADD COLUMN IF NOT EXISTS GZN VARCHAR(100),
  ADD COLUMN IF NOT EXISTS StartEfective DATE,
  ADD COLUMN IF NOT EXISTS NPWP VARCHAR(50),
  ADD COLUMN IF NOT EXISTS NPKP VARCHAR(50),
  ADD COLUMN IF NOT EXISTS PKP DATE,
  ADD COLUMN IF NOT EXISTS Alamat VARCHAR(200),
  ADD COLUMN IF NOT EXISTS Alamat2 VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Print2 VARCHAR(20),
  ADD COLUMN IF NOT EXISTS Phone VARCHAR(50),
  ADD COLUMN IF NOT EXISTS Fax VARCHAR(50),
  ADD COLUMN IF NOT EXISTS Website VARCHAR(100),
  ADD COLUMN IF NOT EXISTS Email VARCHAR(100),
  ADD COLUMN IF NOT EXISTS ComputerName VARCHAR(100),
  ADD COLUMN IF NOT EXISTS UserUpdate VARCHAR(30);

-- FrmLoginC: the login's user and password, the `user` rows FrmUser keeps and FrmLogin checks,
-- so a changed password is the one the next login checks.
CREATE OR REPLACE VIEW X_login AS SELECT usrid AS loginU, passw AS loginP FROM `user`;

-- FrmGroup: a saved group (Save_rec) is live at once when new; its live values show in mgroup,
-- the list the form and the login read. Edits stay pending (the *_notapprove columns).
CREATE TABLE IF NOT EXISTS `groups` (
  gname VARCHAR(30) NOT NULL PRIMARY KEY,
  gnm VARCHAR(100),
  gaccess INT DEFAULT 0,
  gname_notapprove VARCHAR(30),
  gnm_notapprove VARCHAR(100),
  gaccess_notapprove INT DEFAULT 0,
  gname_approvedflag CHAR(1),
  gname_approve CHAR(1),
  us_id_approved VARCHAR(30),
  gname_approved_datetime DATETIME,
  gname_approved_computerid VARCHAR(100)
);
CREATE TABLE IF NOT EXISTS col_groups (
  c_groupid VARCHAR(30),
  c_groupid_notapprove VARCHAR(30)
);
DROP TRIGGER IF EXISTS groups_ai;
CREATE TRIGGER groups_ai AFTER INSERT ON `groups` FOR EACH ROW
  INSERT INTO mgroup (X1Grup, X3Name, X4Endis) VALUES (NEW.gname, NEW.gnm, NEW.gaccess)
  ON DUPLICATE KEY UPDATE X3Name = NEW.gnm, X4Endis = NEW.gaccess;
DROP TRIGGER IF EXISTS groups_au;
CREATE TRIGGER groups_au AFTER UPDATE ON `groups` FOR EACH ROW
  INSERT INTO mgroup (X1Grup, X3Name, X4Endis) VALUES (NEW.gname, NEW.gnm, NEW.gaccess)
  ON DUPLICATE KEY UPDATE X3Name = NEW.gnm, X4Endis = NEW.gaccess;

-- The group's branches: saved into t_group_pri (FrmGroup.SaveBranches.vb), listed through user_cabang,
-- over the branches FrmCab keeps (rekanan).
CREATE TABLE IF NOT EXISTS t_group_pri (
  gp_group VARCHAR(30) NOT NULL,
  gp_bra VARCHAR(30) NOT NULL
);
CREATE OR REPLACE VIEW user_cabang AS SELECT gp_group AS cuser, gp_bra AS ccab, 1 AS aactive FROM t_group_pri;

-- The group's modules and rights: the rights WELTEVIKUser.F_frmrights reads.
CREATE OR REPLACE VIEW v_user_authorize AS
  SELECT module AS nmaster, module AS ndetil, module AS nfield, module AS key_id FROM user_rights GROUP BY module;
CREATE OR REPLACE VIEW user_authorize AS
  SELECT grp AS cuser, module AS cmodule, `POST` AS aactive, `VIEW` AS aview, `ADD` AS aadd, EDIT AS aupd, DEL AS adel
  FROM user_rights;

-- The group's users (the users tab) and their access rows (FrmGroup.SaveUsersAndCellChanges.vb).
ALTER TABLE Users
  ADD COLUMN IF NOT EXISTS cuser VARCHAR(30),
  ADD COLUMN IF NOT EXISTS fullname VARCHAR(100),
  ADD COLUMN IF NOT EXISTS cgroup VARCHAR(30);
CREATE TABLE IF NOT EXISTS mgroup_aks (
  v_grp VARCHAR(30)
);

-- FrmCab: the branches and their addresses.
CREATE TABLE IF NOT EXISTS rekanan (
  kode VARCHAR(30) NOT NULL PRIMARY KEY,
  entitas VARCHAR(30),
  user_id VARCHAR(30),
  nama VARCHAR(100),
  id_cab VARCHAR(30),
  alamat VARCHAR(200),
  kota VARCHAR(100),
  pos VARCHAR(20),
  tlp VARCHAR(50),
  fax VARCHAR(50),
  web VARCHAR(100),
  cp VARCHAR(100),
  npwp VARCHAR(50),
  tgl_pkp DATE,
  pkp VARCHAR(50),
  tgl DATE,
  w VARCHAR(200)
);
CREATE OR REPLACE VIEW stores AS SELECT kode AS cstore, nama AS nstore FROM rekanan;

CREATE TABLE IF NOT EXISTS CUSTOMER (
  KD_CUST VARCHAR(30)
);
ALTER TABLE CUSTOMER
  ADD COLUMN IF NOT EXISTS KD_CUST VARCHAR(30),
  ADD COLUMN IF NOT EXISTS INACTIVE VARCHAR(30),
  ADD COLUMN IF NOT EXISTS TIPE_CUST VARCHAR(30),
  ADD COLUMN IF NOT EXISTS NAMA_ALIAS VARCHAR(100),
  ADD COLUMN IF NOT EXISTS ADDRESS1 VARCHAR(200),
  ADD COLUMN IF NOT EXISTS ADDRESS2 VARCHAR(200),
  ADD COLUMN IF NOT EXISTS ADDRESS3 VARCHAR(200),
  ADD COLUMN IF NOT EXISTS ZIP VARCHAR(20),
  ADD COLUMN IF NOT EXISTS COUNTRY VARCHAR(50),
  ADD COLUMN IF NOT EXISTS CITY VARCHAR(100),
  ADD COLUMN IF NOT EXISTS EMAIL VARCHAR(100),
  ADD COLUMN IF NOT EXISTS PHONE1 VARCHAR(50),
  ADD COLUMN IF NOT EXISTS ROW_ADDR INT;

-- FrmBackupRestore: the ExelVPN records it exports with the program's database, and the
-- companion schema <database>esxcel whose tables it lists.
CREATE DATABASE IF NOT EXISTS ExelVPN;
CREATE TABLE IF NOT EXISTS ExelVPN.proyek (
  NamaDB VARCHAR(64) NOT NULL PRIMARY KEY
);
CREATE TABLE IF NOT EXISTS ExelVPN.pengguna (
  ID INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  TglBuat DATETIME,
  TglUbah DATETIME
);
INSERT IGNORE INTO ExelVPN.proyek (NamaDB) VALUES ('weltevik');
CREATE DATABASE IF NOT EXISTS weltevikesxcel;

-- FrmClosing: the periods, the closing tables and the stock movements of its opening balance.
CREATE TABLE IF NOT EXISTS sysparvar (
  VarSystem VARCHAR(30) NOT NULL,
  VarBln INT NOT NULL,
  VarThn INT NOT NULL,
  TglAwal DATE,
  TglAkhir DATE,
  PRIMARY KEY (VarSystem, VarThn, VarBln)
);
INSERT IGNORE INTO sysparvar (VarSystem, VarBln, VarThn, TglAwal, TglAkhir)
  VALUES ('WELTEVIK', MONTH(CURDATE()), YEAR(CURDATE()), DATE_FORMAT(CURDATE(), '%Y-%m-01'), LAST_DAY(CURDATE()));

CREATE TABLE IF NOT EXISTS tb_closing_header (
  NoClosing INT,
  Lokasi VARCHAR(30),
  Periode INT,
  Jenis_Closing INT,
  Jenis VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS tb_closing_detail (
  IDProduk VARCHAR(30),
  StockAwal DECIMAL(18,4) DEFAULT 0,
  Lokasi VARCHAR(30),
  Periode INT,
  Jenis_Closing INT
);
CREATE TABLE IF NOT EXISTS tb_saldo (
  IDProduk VARCHAR(30),
  StockAwal DECIMAL(18,4) DEFAULT 0,
  Lokasi VARCHAR(30),
  Tahun INT,
  Bulan INT,
  Periode INT,
  TglAkhir DATE
);
CREATE TABLE IF NOT EXISTS tb_masterheader (
  IDHead INT,
  Lokasi VARCHAR(30),
  Jenis_Closing INT,
  Jenis VARCHAR(30),
  AwalPeriode DATE,
  AkhirPeriode DATE
);

CREATE TABLE IF NOT EXISTS tbmasterbarang2 (
  BrgDocNo VARCHAR(30) NOT NULL PRIMARY KEY,
  BrgType VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS tbdetildo (
  DocNo VARCHAR(30), Dtdocdate DATE, AcuanDcmNo VARCHAR(50), GdgCode VARCHAR(30), BrgCode VARCHAR(30),
  BrgLocation VARCHAR(30), DtlDOQty DECIMAL(18,4) DEFAULT 0, DtlDiskon VARCHAR(10) DEFAULT '0', DtlCNA VARCHAR(10) DEFAULT '0'
);
CREATE TABLE IF NOT EXISTS tbdetilsj LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbdetiladj LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbdetilsr LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbdetilpr LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbdetilnca LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbdetilcna LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbdetilditolaktoko LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbdetiltsttotgdg LIKE tbdetildo;
CREATE TABLE IF NOT EXISTS tbhdrtsttogdg (
  DocNo VARCHAR(30), GdgCode VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS tbdetiltsttotgdgx (
  AcuanDcmNo VARCHAR(50), GdgCode VARCHAR(30)
);
CREATE TABLE IF NOT EXISTS tbdetilmemerahkanbarang (
  DocNo VARCHAR(30), Dtdocdate DATE, AcuanDcmNo VARCHAR(50), GdgCode VARCHAR(30), BrgCode VARCHAR(30),
  BrgType VARCHAR(30), BrgLocation VARCHAR(30), DtlDOQty DECIMAL(18,4) DEFAULT 0, DtlDiskon VARCHAR(10) DEFAULT '0'
);
-- The goods conversions (in and out) the closing counts: nothing in the program writes them, so
-- they are read from no table and hold no rows.
CREATE OR REPLACE VIEW vwkonversikeluar AS
  SELECT AcuanDcmNo, GdgCode, BrgCode, BrgType, BrgLocation, DtlDOQty AS Qty, Dtdocdate, DocNo
  FROM tbdetilmemerahkanbarang WHERE 1 = 0;
CREATE OR REPLACE VIEW vwkonversimasuk AS SELECT * FROM vwkonversikeluar;
CREATE OR REPLACE VIEW vwkonversikeluarx AS SELECT * FROM vwkonversikeluar;
CREATE OR REPLACE VIEW vwkonversimasukx AS SELECT * FROM vwkonversikeluar;

CREATE TABLE IF NOT EXISTS tbhistoribarang (
  BrgCode VARCHAR(50),
  HisType VARCHAR(10),
  HisCode VARCHAR(10),
  HisDocCode VARCHAR(30),
  HisDate DATE,
  HisQty DECIMAL(18,4) DEFAULT 0,
  HisUnit VARCHAR(30),
  HisQtyUsed DECIMAL(18,4) DEFAULT 0,
  HisQtyUnused DECIMAL(18,4) DEFAULT 0,
  HisQtyUnusedII DECIMAL(18,4) DEFAULT 0
);
CREATE TABLE IF NOT EXISTS tbddoclosing (
  KodeGdg VARCHAR(30),
  DttglTo VARCHAR(30),
  StsClosing VARCHAR(20)
);
