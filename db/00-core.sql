-- WELTEVIK core tables: the login, users and groups, rights, idle timeout, stock alert, company.
CREATE TABLE IF NOT EXISTS `user` (
  usrid VARCHAR(30) NOT NULL PRIMARY KEY,
  usrname VARCHAR(100),
  indate DATETIME,
  passw VARCHAR(200),
  idst VARCHAR(30),
  stname VARCHAR(100),
  lvl INT DEFAULT 0,
  shutdown INT DEFAULT 5,
  usrbuat VARCHAR(30),
  tgldibuat DATETIME,
  grp VARCHAR(30)
);

CREATE TABLE IF NOT EXISTS mgroup (
  X1Grup VARCHAR(30) NOT NULL PRIMARY KEY,
  X3Name VARCHAR(100),
  X4Endis INT DEFAULT 1,
  X5Quicklink VARCHAR(100)
);

-- The rights WELTEVIKUser.F_frmrights reads (F_UserRIGHT, by group and module).
CREATE TABLE IF NOT EXISTS user_rights (
  grp VARCHAR(30) NOT NULL,
  module VARCHAR(100) NOT NULL,
  `ADD` INT DEFAULT 0,
  DEL INT DEFAULT 0,
  EDIT INT DEFAULT 0,
  POST INT DEFAULT 0,
  `VIEW` INT DEFAULT 0,
  PRIMARY KEY (grp, module)
);

CREATE TABLE IF NOT EXISTS Users (
  UserID VARCHAR(30) NOT NULL PRIMARY KEY,
  IsOnline INT DEFAULT 0
);

CREATE TABLE IF NOT EXISTS AppPrimitives (
  PropertyKey VARCHAR(100) NOT NULL,
  PropertyValue INT
);

CREATE TABLE IF NOT EXISTS bahan (
  bahankode VARCHAR(30) NOT NULL PRIMARY KEY,
  bahannama VARCHAR(100),
  Satuan VARCHAR(20),
  stokminimal DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS saldo (
  bahankode VARCHAR(30) NOT NULL,
  bulan INT NOT NULL,
  tahun INT NOT NULL,
  saldoakhir DECIMAL(18,2) DEFAULT 0
);

CREATE TABLE IF NOT EXISTS Company (
  ID INT NOT NULL PRIMARY KEY
);
INSERT IGNORE INTO Company (ID) VALUES (1);

-- The first login: admin / admin (password encrypted as WELTEVIK.EncryptText writes it), group ADM.
INSERT IGNORE INTO mgroup (X1Grup, X3Name, X4Endis) VALUES ('ADM', 'Administrator', 1);
INSERT IGNORE INTO `user` (usrid, usrname, indate, passw, idst, lvl, grp)
  VALUES ('admin', 'Administrator', NOW(), 'wEZFAV1ySJI=', '01', 1, 'ADM');
