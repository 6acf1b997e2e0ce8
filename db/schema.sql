-- The tables that the Chart of Items window, ICModule and HelpModule read or write, with just the
-- columns that their SQL names. Other parts of the ERP keep the masters; this program only reads
-- them. Flags are INT (not TINYINT(1), which the client reads as Boolean); inactdate is text
-- because the window writes Now as text. The server runs with lower_case_table_names=1.

CREATE TABLE IF NOT EXISTS icitems (
  itemcode INT NOT NULL PRIMARY KEY,
  itemnumber INT NULL,
  itemdesc VARCHAR(200) NULL,
  ctrlcode VARCHAR(20) NULL,
  ctrldesc VARCHAR(100) NULL,
  itemtypecode INT NULL,
  itemtypedesc VARCHAR(100) NULL,
  brandcode INT NULL,
  branddesc VARCHAR(100) NULL,
  catecode INT NULL,
  catedesc VARCHAR(100) NULL,
  manufcode INT NULL,
  manufdesc VARCHAR(100) NULL,
  pkngunit VARCHAR(50) NULL,
  packsize DECIMAL(18,4) NULL,
  measunit VARCHAR(50) NULL,
  staxpct DECIMAL(18,4) NULL,
  costprice DECIMAL(18,4) NULL,
  purcprice DECIMAL(18,4) NULL,
  saleprice DECIMAL(18,4) NULL,
  minstock DECIMAL(18,4) NULL,
  maxstock DECIMAL(18,4) NULL,
  reordlevel DECIMAL(18,4) NULL,
  inactive INT NULL,
  inactuser VARCHAR(50) NULL,
  inactdate VARCHAR(50) NULL,
  itemstatus VARCHAR(20) NULL,
  iscancel INT NULL,
  cancuser VARCHAR(50) NULL,
  cancdate DATETIME NULL,
  entruser VARCHAR(50) NULL,
  entrdate DATETIME NULL,
  updtuser VARCHAR(50) NULL,
  updtdate DATETIME NULL
);

CREATE TABLE IF NOT EXISTS icitemgroup (
  itemgroup VARCHAR(100) NOT NULL PRIMARY KEY
);

CREATE TABLE IF NOT EXISTS icitemctrl (
  ctrlcode VARCHAR(20) NOT NULL PRIMARY KEY,
  ctrldesc VARCHAR(100) NULL,
  iscancel INT NULL
);

CREATE TABLE IF NOT EXISTS icitemmanuf (
  manufcode INT NOT NULL PRIMARY KEY,
  manufdesc VARCHAR(100) NULL,
  iscancel INT NULL
);

CREATE TABLE IF NOT EXISTS icitemunits (
  itemunitcode INT NOT NULL PRIMARY KEY,
  itemunitdesc VARCHAR(50) NULL,
  iscancel INT NULL
);

CREATE TABLE IF NOT EXISTS icitemtypes (
  itemtypecode INT NOT NULL PRIMARY KEY,
  itemtypedesc VARCHAR(100) NULL,
  iscancel INT NULL
);

CREATE TABLE IF NOT EXISTS icitemcate (
  catecode INT NOT NULL PRIMARY KEY,
  catedesc VARCHAR(100) NULL,
  iscancel INT NULL
);

CREATE TABLE IF NOT EXISTS icitembrands (
  brandcode INT NOT NULL PRIMARY KEY,
  branddesc VARCHAR(100) NULL,
  iscancel INT NULL
);

CREATE TABLE IF NOT EXISTS ictran (
  itemcode INT NULL
);

CREATE TABLE IF NOT EXISTS glaccts (
  acctcode VARCHAR(20) NOT NULL,
  acctdesc VARCHAR(100) NULL,
  accttype VARCHAR(50) NULL,
  ctrldetl INT NULL,
  inactive INT NULL,
  iscancel INT NULL,
  brancode VARCHAR(20) NULL
);

CREATE TABLE IF NOT EXISTS opvisatype (
  vtypecode VARCHAR(20) NOT NULL,
  vtypedesc VARCHAR(100) NULL,
  iscancel INT NULL,
  brancode VARCHAR(20) NULL
);

CREATE TABLE IF NOT EXISTS glmast (
  package VARCHAR(100) NULL,
  passname VARCHAR(100) NULL,
  passportno VARCHAR(50) NULL,
  passfather VARCHAR(100) NULL,
  nationality VARCHAR(50) NULL,
  ticketno VARCHAR(50) NULL,
  sector VARCHAR(100) NULL,
  pickflight VARCHAR(20) NULL,
  pickfrom VARCHAR(100) NULL,
  dropflight VARCHAR(20) NULL,
  dropto VARCHAR(100) NULL,
  iscancel INT NULL,
  brancode VARCHAR(20) NULL
);
