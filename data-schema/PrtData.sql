-- data-schema/PrtData.sql  PrtData.mdb: printed bills and the contract/ledger tables.
-- Plain Jet DDL that the sqlite3 CLI and the JetOleDb stand-in (stubs/JetOleDb) both take; ./start.sh --data runs it.
-- The layout is the one ComMjTableCheck expects BEFORE it upgrades: tables and columns that the table checks
-- create or add (AP_CheckMdbTableAndLayout / AP_PRT_CheckMdbTableAndLayout) are left to the checks.
-- Types: LONG/INTEGER/SHORT, DOUBLE, CURRENCY, CHAR(n)/TEXT(n), LONGTEXT (memo), DATETIME, YESNO.

-- a_Version
CREATE TABLE a_Version (
  IdKey INT,
  UpdateDate CHAR(50)
);
CREATE UNIQUE INDEX a_Version_INDEX01 ON a_Version (IdKey);

-- DtPrintedUrikakeHanMain (same columns as TempDat1 TmpRptHANA4WPMain, which CALVAREN copies in (017 frm_Main.PrintedAfterUpdate/.PrintedAfterUpdateNew)); added by the table checks: YobiMemoA
-- PrintedDay, PrintedUser, BillYYYY, BillMM: the close history CALVAREN writes (017 frm_Main.PrintedAfterUpdateNew) and frm_RePrint groups by.
-- Column order as CALVAREN writes them (017 frm_Main.PrintedAfterUpdateNew): the reprint (034 ComMjMakeTemp.RptHHKIkkatusRePrint) reads SELECT * by position.
CREATE TABLE DtPrintedUrikakeHanMain (
  OrderNo LONG,
  TopRight1 TEXT(255),
  TopRight2 TEXT(255),
  CarNameCarKindNm TEXT(255),
  GradeType TEXT(255),
  Katashiki TEXT(255),
  TorokuNo TEXT(255),
  ShadaiBango TEXT(255),
  SokoKyori TEXT(255),
  KatashikiRuibetsuNo TEXT(255),
  ShonenTorokuGEEMM TEXT(255),
  DateShaken TEXT(255),
  GendokiKatashiki TEXT(255),
  DateToroku TEXT(255),
  CustomerCd TEXT(255),
  CutomerName TEXT(255),
  CustomerKana TEXT(255),
  CustomerGroupName TEXT(255),
  CustomerStaffName TEXT(255),
  CutomerCityCd TEXT(255),
  CutomerPostNo TEXT(255),
  CutomerAddress1 TEXT(255),
  CutomerAddress2 TEXT(255),
  CutomerAddress3 TEXT(255),
  CutomerTelNoView TEXT(255),
  CodeView TEXT(255),
  CustomerCarId TEXT(255),
  Notes LONGTEXT,
  StaffName TEXT(255),
  StaffCd TEXT(255),
  BuhinMoneyTotal TEXT(255),
  GijutsuMoneyTotal TEXT(255),
  ShohiyoMoneyTotal TEXT(255),
  TaxInfo LONGTEXT,
  KazeiTotal TEXT(255),
  HikazeiTotal TEXT(255),
  ShohizeiMoney TEXT(255),
  TotalMoney TEXT(255),
  Furikomi1 LONGTEXT,
  Furikomi2 LONGTEXT,
  Furikomi3 LONGTEXT,
  Furikomi4 LONGTEXT,
  Furikomi5 LONGTEXT,
  JishaNm1 TEXT(255),
  JishaNm2 TEXT(255),
  JishaPostNo TEXT(255),
  JishaAdress1 TEXT(255),
  JishaAdress2 TEXT(255),
  JishaAdress3 TEXT(255),
  JishaTelFax TEXT(255),
  UserNmTopInfo TEXT(255),
  HanbaiKbnNm TEXT(255),
  BillingCd TEXT(255),
  YobiMemo0 LONGTEXT,
  YobiMemo1 LONGTEXT,
  YobiMemo2 LONGTEXT,
  YobiMemo3 LONGTEXT,
  YobiMemo4 LONGTEXT,
  YobiMemo5 LONGTEXT,
  YobiMemo6 LONGTEXT,
  YobiMemo7 LONGTEXT,
  YobiMemo8 LONGTEXT,
  YobiMemo9 LONGTEXT,
  IkkatsuZenkai TEXT(255),
  IkkatsuNyukin TEXT(255),
  IkkatsuZan TEXT(255),
  IkkatsuUri TEXT(255),
  IkkatsuSeikyu TEXT(255),
  TaxRitsu TEXT(255),
  TaxKbn TEXT(255),
  TaxHasuShori TEXT(255),
  PrintedDay CHAR(10),
  PrintedUser TEXT(50),
  BillYYYY CHAR(4),
  BillMM CHAR(2),
  CutomerAddress4 TEXT(255),
  CutomerAddress5 TEXT(255),
  CutomerAddress6 TEXT(255),
  CutomerAddress7 TEXT(255)
);

-- DtPrintedUrikakeHanSub (same columns as TempDat1 TmpRptHANA4WPSub, which CALVAREN copies in (017 frm_Main.PrintedAfterUpdate/.PrintedAfterUpdateNew))
CREATE TABLE DtPrintedUrikakeHanSub (
  OrderNo LONG,
  BlcNo LONG,
  BlcNoSub LONG,
  MfShohinIdKey TEXT(255),
  Grp1 TEXT(255),
  Grp2 TEXT(255),
  Grp3 TEXT(255),
  Grp4 TEXT(255),
  HINMEI LONGTEXT,
  PRICE TEXT(255),
  Suryo TEXT(255),
  Unit TEXT(255),
  BuhinMoney TEXT(255),
  GijutsuMoney TEXT(255),
  ShohiyoMoney TEXT(255),
  Tax TEXT(255),
  Pages LONG,
  MaxPages LONG,
  DateSaled TEXT(255),
  IkkatsuKazeiMoney TEXT(255),
  IkkatsuHiKazeiMoney TEXT(255),
  IkkatsuKazeiTax TEXT(255),
  IkkatsuNebiki TEXT(255),
  IkkatsuNyukinMem TEXT(255),
  IkkatsuSeikyuMem TEXT(255),
  IkkatsuTaxKbn TEXT(255),
  IkkatsuTaxRitsu TEXT(255),
  BillYYYY CHAR(4),
  BillMM CHAR(2)
);

-- rows
INSERT INTO a_Version (IdKey, UpdateDate) VALUES (1, '2011/08/25');
