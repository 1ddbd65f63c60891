-- data-schema/ZdataLog.sql  ZdataLog.mdb: the stock-update log.
-- Plain Jet DDL that the sqlite3 CLI and the JetOleDb stand-in (stubs/JetOleDb) both take; ./start.sh --data runs it.
-- The layout is the one ComMjTableCheck expects BEFORE it upgrades: tables and columns that the table checks
-- create or add (AP_CheckMdbTableAndLayout / AP_PRT_CheckMdbTableAndLayout) are left to the checks.
-- Types: LONG/INTEGER/SHORT, DOUBLE, CURRENCY, CHAR(n)/TEXT(n), LONGTEXT (memo), DATETIME, YESNO.

-- TmpZaikoKoshin
CREATE TABLE TmpZaikoKoshin (
  KasanKubun LONG,
  CategoryId LONG,
  IdKey LONG,
  BlanchNo LONG,
  SokoNo LONG,
  ZaikoMinAlarmSu DOUBLE,
  ZaikoMaxAlarmSu DOUBLE,
  ZaikoMinAlarmSuYobi1 DOUBLE,
  ZaikoMaxAlarmSuYobi1 DOUBLE,
  ZaikoNow DOUBLE,
  ZaikoFuryoSu DOUBLE,
  ZaikoYoteiInShiire DOUBLE,
  ZaikoYoteiInIdou DOUBLE,
  ZaikoYoteiInFuryoIdou DOUBLE,
  ZaikoYoteiOut DOUBLE,
  ZaikoIdochuSu DOUBLE,
  ZaikoFuryoIdochuSu DOUBLE,
  ZaikoYobiSu1 DOUBLE,
  ZaikoYobiSu2 DOUBLE,
  ZaikoYobiSu3 DOUBLE,
  ZaikoYobiSu4 DOUBLE,
  ZaikoYobiSu5 DOUBLE,
  ZaikoYobiSu6 DOUBLE,
  ZaikoYobiSu7 DOUBLE,
  YobiText1 CHAR(50),
  YobiText2 CHAR(50),
  YobiText3 CHAR(50),
  UPD01 LONG,
  UPD02 LONG,
  UPD03 LONG,
  UPD04 LONG,
  UPD05 LONG,
  UPD06 LONG,
  UPD07 LONG,
  UPD08 LONG,
  UPD09 LONG,
  UPD10 LONG,
  UPD11 LONG,
  UPD12 LONG,
  UPD13 LONG,
  UPD14 LONG,
  UPD15 LONG,
  UPD16 LONG,
  UPD17 LONG,
  UPD18 LONG,
  UPD19 LONG,
  UPD20 LONG,
  UPD21 LONG,
  UPD22 LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50)
);

-- a_Version
CREATE TABLE a_Version (
  IdKey INT,
  UpdateDate CHAR(50)
);
CREATE UNIQUE INDEX a_Version_INDEX01 ON a_Version (IdKey);

-- rows
INSERT INTO a_Version (IdKey, UpdateDate) VALUES (1, '2011/01/05');
