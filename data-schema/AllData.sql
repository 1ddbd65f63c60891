-- data-schema/AllData.sql  AllData.mdb: the main database (customers, items, slips, stock, masters).
-- Plain Jet DDL that the sqlite3 CLI and the JetOleDb stand-in (stubs/JetOleDb) both take; ./start.sh --data runs it.
-- The layout is the one ComMjTableCheck expects BEFORE it upgrades: tables and columns that the table checks
-- create or add (AP_CheckMdbTableAndLayout / AP_PRT_CheckMdbTableAndLayout) are left to the checks.
-- Types: LONG/INTEGER/SHORT, DOUBLE, CURRENCY, CHAR(n)/TEXT(n), LONGTEXT (memo), DATETIME, YESNO.

-- TblDtBackUpLog (columns as the code names them)
CREATE TABLE TblDtBackUpLog (
  BackUpDayTime TEXT(255),
  BackUpFile TEXT(255),
  BackUpPC TEXT(255),
  BackUpUser TEXT(255)
);

-- TblDtOrderHanMain; added by the table checks: DateNoki, DateYobi1, DateYobi2, DateYobi3, DateYobi4, DateYobi5, BillYYYYMMDD
CREATE TABLE TblDtOrderHanMain (
  OrderNo LONG,
  DateEstimate CHAR(10),
  DatePrintEstimate CHAR(10),
  DateOrder CHAR(10),
  DateSeikyu CHAR(10),
  DateSaled CHAR(10),
  DatePrintNohinsho CHAR(10),
  DatePrintSeikyusho CHAR(10),
  NyukinKbn INTEGER,
  DateNyukinYotei CHAR(10),
  DateNyukinKanryo CHAR(10),
  ReportType INTEGER,
  TotalNyukinGaku DOUBLE,
  TotalGokeiGaku DOUBLE,
  TotalZeinukiGaku DOUBLE,
  TotalKazeiTaishoGaku DOUBLE,
  TotalHikazeiTaishoGaku DOUBLE,
  TotalKazeiTaishoGakuGenka DOUBLE,
  TotalHikazeiTaishoGakuGenka DOUBLE,
  TaxRitsu DOUBLE,
  TaxKbn INTEGER,
  TaxHasuShori INTEGER,
  TotalTaxGaku DOUBLE,
  TotalGijutsu DOUBLE,
  TotalBuhin DOUBLE,
  TotalSonota DOUBLE,
  TotalZeiHoken DOUBLE,
  TotalNebiki DOUBLE,
  TotalGenka DOUBLE,
  TotalGijutsuGenka DOUBLE,
  TotalBuhinGenka DOUBLE,
  TotalSonotaGenka DOUBLE,
  TotalZeiHokenGenka DOUBLE,
  CarName TEXT(255),
  CarKindNm TEXT(255),
  GradeType TEXT(255),
  Katashiki TEXT(255),
  RikuunKyoku TEXT(255),
  NumPlateNum1 TEXT(255),
  NumPlateKigo TEXT(255),
  NumPlateNum2 TEXT(255),
  ShadaiBango TEXT(255),
  SokoKyori TEXT(255),
  KatashikiNo TEXT(255),
  RuibetsuNo TEXT(255),
  ShonenGengo TEXT(255),
  ShonenNen TEXT(255),
  ShonenTuki TEXT(255),
  DateShaken CHAR(10),
  GendokiKatashiki TEXT(255),
  DateToroku CHAR(10),
  CustomerCd LONG,
  CutomerName TEXT(255),
  CustomerKana TEXT(255),
  CustomerGroupName TEXT(255),
  CustomerStaffName TEXT(255),
  CutomerCityCd LONG,
  CutomerPostNo TEXT(255),
  CutomerPrefName TEXT(255),
  CutomerCityName TEXT(255),
  CutomerChoikiName TEXT(255),
  CutomerBanchi TEXT(255),
  CutomerBuillName TEXT(255),
  CutomerRoomNo TEXT(255),
  CutomerTelNo TEXT(255),
  CutomerTel_InSideNo TEXT(255),
  CutomerTel_CellNo TEXT(255),
  CutomerTel_FaxNo TEXT(255),
  CustomerCarId LONG,
  Notes LONGTEXT,
  NotesSecret LONGTEXT,
  StaffName TEXT(255),
  StaffCd LONG,
  MemberCnt LONG,
  YushoMushoKbn CHAR(1),
  DatePrintShijisho CHAR(10),
  BillKubun TEXT(255),
  BlanchNo LONG,
  BillingCd LONG,
  BillingName TEXT(255),
  BillingrKana TEXT(255),
  BillingGroupName TEXT(255),
  BillingStaffName TEXT(255),
  BillingCityCd LONG,
  BillingPostNo TEXT(255),
  BillingPrefName TEXT(255),
  BillingCityName TEXT(255),
  BillingChoikiName TEXT(255),
  BillingBanchi TEXT(255),
  BillingBuillName TEXT(255),
  BillingRoomNo TEXT(255),
  BillingTelNo TEXT(255),
  BillingTel_InSideNo TEXT(255),
  BillingTel_CellNo TEXT(255),
  Tel_FaxNo TEXT(255),
  BillShimeDay INTEGER,
  BillKaishuMonth INTEGER,
  BillKaishuDay INTEGER,
  BillYear INTEGER,
  BillMonth INTEGER,
  BillYyyyMm TEXT(255),
  MeisaiTankaShosu INTEGER,
  HanbaiKbn INTEGER,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiNum3 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  YobiText3 TEXT(255),
  KbnCustomer TEXT(255),
  CreateDay TEXT(19),
  CreateUser TEXT(255),
  UpdateDay TEXT(19),
  UpdateUser TEXT(255),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblDtOrderHanMain_PrimaryKey ON TblDtOrderHanMain (OrderNo);

-- TblDtOrderHanMember
CREATE TABLE TblDtOrderHanMember (
  OrderNo LONG,
  BlcNo LONG,
  MfShohinIdKey LONG,
  Grp1 TEXT(255),
  Grp2 TEXT(255),
  Grp3 TEXT(255),
  Grp4 TEXT(255),
  HINMEI LONGTEXT,
  HINMEI_KANA TEXT(255),
  HINMEI_HIDE LONGTEXT,
  HINMEI_NOTE LONGTEXT,
  PRICE DOUBLE,
  SP_PRICE1 DOUBLE,
  SP_PRICE2 DOUBLE,
  GENKA DOUBLE,
  Suryo DOUBLE,
  TotalPRICE DOUBLE,
  TotalSP_PRICE1 DOUBLE,
  TotalSP_PRICE2 DOUBLE,
  TotalGENKA DOUBLE,
  UNIT_NM TEXT(50),
  MIN_UNIT DOUBLE,
  MAX_SHOSU INTEGER,
  KazeiKbn INTEGER,
  TaxHoho INTEGER,
  TaxRitsu DOUBLE,
  ZaikoKanriKbn INTEGER,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiNum3 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  YobiText3 TEXT(255)
);
CREATE UNIQUE INDEX TblDtOrderHanMember_PrimaryKey ON TblDtOrderHanMember (OrderNo, BlcNo);

-- TblDtOrderHanNyukinTAN
CREATE TABLE TblDtOrderHanNyukinTAN (
  OrderNo LONG,
  DateNyukin CHAR(10),
  BlcNo LONG,
  NyukinGaku DOUBLE,
  NyukinKbn INTEGER,
  CustomerCd LONG,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  CreateDay TEXT(19),
  CreateUser TEXT(50),
  UpdateDay TEXT(19),
  UpdateUser TEXT(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblDtOrderHanNyukinTAN_PrimaryKey ON TblDtOrderHanNyukinTAN (OrderNo, BlcNo);

-- TblDtOrderMain; added by the table checks: DateNoki, DateYobi1, DateYobi2, DateYobi3, DateYobi4, DateYobi5, BillYYYYMMDD
CREATE TABLE TblDtOrderMain (
  OrderNo LONG,
  DateEstimate CHAR(10),
  DatePrintEstimate CHAR(10),
  DateOrder CHAR(10),
  DateSeikyu CHAR(10),
  DateSaled CHAR(10),
  DatePrintNohinsho CHAR(10),
  DatePrintSeikyusho CHAR(10),
  NyukinKbn INTEGER,
  DateNyukinYotei CHAR(10),
  DateNyukinKanryo CHAR(10),
  ReportType INTEGER,
  TotalNyukinGaku DOUBLE,
  TotalGokeiGaku DOUBLE,
  TotalZeinukiGaku DOUBLE,
  TotalKazeiTaishoGaku DOUBLE,
  TotalHikazeiTaishoGaku DOUBLE,
  TotalKazeiTaishoGakuGenka DOUBLE,
  TotalHikazeiTaishoGakuGenka DOUBLE,
  TaxRitsu DOUBLE,
  TaxKbn INTEGER,
  TaxHasuShori INTEGER,
  TotalTaxGaku DOUBLE,
  TotalGijutsu DOUBLE,
  TotalBuhin DOUBLE,
  TotalSonota DOUBLE,
  TotalZeiHoken DOUBLE,
  TotalNebiki DOUBLE,
  TotalGenka DOUBLE,
  TotalGijutsuGenka DOUBLE,
  TotalBuhinGenka DOUBLE,
  TotalSonotaGenka DOUBLE,
  TotalZeiHokenGenka DOUBLE,
  CarName TEXT(255),
  CarKindNm TEXT(255),
  GradeType TEXT(255),
  Katashiki TEXT(255),
  RikuunKyoku TEXT(255),
  NumPlateNum1 TEXT(255),
  NumPlateKigo TEXT(255),
  NumPlateNum2 TEXT(255),
  ShadaiBango TEXT(255),
  SokoKyori TEXT(255),
  KatashikiNo TEXT(255),
  RuibetsuNo TEXT(255),
  ShonenGengo TEXT(255),
  ShonenNen TEXT(255),
  ShonenTuki TEXT(255),
  DateShaken CHAR(10),
  GendokiKatashiki TEXT(255),
  DateToroku CHAR(10),
  CustomerCd LONG,
  CutomerName TEXT(255),
  CustomerKana TEXT(255),
  CustomerGroupName TEXT(255),
  CustomerStaffName TEXT(255),
  CutomerCityCd LONG,
  CutomerPostNo TEXT(255),
  CutomerPrefName TEXT(255),
  CutomerCityName TEXT(255),
  CutomerChoikiName TEXT(255),
  CutomerBanchi TEXT(255),
  CutomerBuillName TEXT(255),
  CutomerRoomNo TEXT(255),
  CutomerTelNo TEXT(255),
  CutomerTel_InSideNo TEXT(255),
  CutomerTel_CellNo TEXT(255),
  CutomerTel_FaxNo TEXT(255),
  CustomerCarId LONG,
  Notes LONGTEXT,
  NotesSecret LONGTEXT,
  StaffName TEXT(255),
  StaffCd LONG,
  MemberCnt LONG,
  YushoMushoKbn CHAR(1),
  DatePrintShijisho CHAR(10),
  BillKubun TEXT(255),
  BlanchNo LONG,
  BillingCd LONG,
  BillingName TEXT(255),
  BillingrKana TEXT(255),
  BillingGroupName TEXT(255),
  BillingStaffName TEXT(255),
  BillingCityCd LONG,
  BillingPostNo TEXT(255),
  BillingPrefName TEXT(255),
  BillingCityName TEXT(255),
  BillingChoikiName TEXT(255),
  BillingBanchi TEXT(255),
  BillingBuillName TEXT(255),
  BillingRoomNo TEXT(255),
  BillingTelNo TEXT(255),
  BillingTel_InSideNo TEXT(255),
  BillingTel_CellNo TEXT(255),
  Tel_FaxNo TEXT(255),
  BillShimeDay INTEGER,
  BillKaishuMonth INTEGER,
  BillKaishuDay INTEGER,
  BillYear INTEGER,
  BillMonth INTEGER,
  BillYyyyMm TEXT(255),
  MeisaiTankaShosu INTEGER,
  HanbaiKbn INTEGER,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiNum3 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  YobiText3 TEXT(255),
  KbnCustomer TEXT(255),
  CreateDay TEXT(19),
  CreateUser TEXT(255),
  UpdateDay TEXT(19),
  UpdateUser TEXT(255),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblDtOrderMain_PrimaryKey ON TblDtOrderMain (OrderNo);

-- TblDtOrderMember
CREATE TABLE TblDtOrderMember (
  OrderNo LONG,
  BlcNo LONG,
  MfShohinIdKey LONG,
  Grp1 TEXT(255),
  Grp2 TEXT(255),
  Grp3 TEXT(255),
  Grp4 TEXT(255),
  HINMEI LONGTEXT,
  HINMEI_KANA TEXT(255),
  HINMEI_HIDE LONGTEXT,
  HINMEI_NOTE LONGTEXT,
  PRICE DOUBLE,
  SP_PRICE1 DOUBLE,
  SP_PRICE2 DOUBLE,
  GENKA DOUBLE,
  Suryo DOUBLE,
  TotalPRICE DOUBLE,
  TotalSP_PRICE1 DOUBLE,
  TotalSP_PRICE2 DOUBLE,
  TotalGENKA DOUBLE,
  UNIT_NM TEXT(50),
  MIN_UNIT DOUBLE,
  MAX_SHOSU INTEGER,
  KazeiKbn INTEGER,
  TaxHoho INTEGER,
  TaxRitsu DOUBLE,
  ZaikoKanriKbn INTEGER,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiNum3 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  YobiText3 TEXT(255)
);
CREATE UNIQUE INDEX TblDtOrderMember_PrimaryKey ON TblDtOrderMember (OrderNo, BlcNo);

-- TblDtOrderNyukinTAN
CREATE TABLE TblDtOrderNyukinTAN (
  OrderNo LONG,
  DateNyukin CHAR(10),
  BlcNo LONG,
  NyukinGaku DOUBLE,
  NyukinKbn INTEGER,
  CustomerCd LONG,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  CreateDay TEXT(19),
  CreateUser TEXT(50),
  UpdateDay TEXT(19),
  UpdateUser TEXT(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblDtOrderNyukinTAN_PrimaryKey ON TblDtOrderNyukinTAN (OrderNo, BlcNo);

-- TblDtShahanMain (columns as the code names them)
CREATE TABLE TblDtShahanMain (
  All_TotalKin DOUBLE,
  CreateDay DATETIME,
  CreateUser LONGTEXT,
  CustomerCd INTEGER,
  CustomerKana TEXT(255),
  CustomerYosan TEXT(255),
  CutomerName TEXT(255),
  DateEstimate TEXT(50),
  DateGenkinNyukin TEXT(255),
  DateKapuNyukin TEXT(255),
  DateNyukinComplete TEXT(255),
  DateOrder TEXT(50),
  DatePayMoshikomi TEXT(255),
  DateSaled TEXT(50),
  DateShitadoriHikitori TEXT(255),
  DeleteFlg TEXT(1),
  FuzokuhinKin DOUBLE,
  FuzokuhinTaxKin DOUBLE,
  FuzokuhinTaxRitsu DOUBLE,
  GenkinHanbaiKakakuKin DOUBLE,
  GenkinNyukinFlg TEXT(1),
  KappuTesuryoKin DOUBLE,
  KazeiJigyoshaKbn LONG,
  KazeiJigyoshaShitadorishaTaxKin DOUBLE,
  OrderNo LONG,
  PayAllKin DOUBLE,
  PayAtamaKinTotal TEXT(255),
  PayGenKin DOUBLE,
  PayJokenYobi TEXT(255),
  PayKappuMotoKin DOUBLE,
  PayMoshikomiKin DOUBLE,
  SahryoHontaiKazeiTaishoKin DOUBLE,
  SharyoHontaiKin DOUBLE,
  SharyoHontaiTaxKin DOUBLE,
  SharyoHontaiTaxRitsu DOUBLE,
  ShitadoriKakaku DOUBLE,
  ShitadoriSateiKin DOUBLE,
  ShitadoriZansaiKin DOUBLE,
  ShohiyoHiKazeiTotalKin DOUBLE,
  ShohiyoKazeiTaxKin DOUBLE,
  ShohiyoKazeiTotalKin DOUBLE,
  ShohiyouKazeiTaxRitsu DOUBLE,
  ShohiyouTotalKin DOUBLE,
  ShoruiHoshoninInkanShomei TEXT(255),
  ShoruiIninjo TEXT(255),
  ShoruiInkanShomei TEXT(255),
  ShoruiJininshoShodakuho TEXT(255),
  ShoruiJotoShomei TEXT(255),
  ShoruiJuminhyo TEXT(255),
  ShoruiShitadoriNozei DOUBLE,
  StaffCd INTEGER,
  StaffName TEXT(255),
  TaxHasuShori TEXT(255),
  TaxHoho LONG,
  TaxRitsuAll TEXT(255),
  TaxTotalKin DOUBLE,
  TokubetsuKin DOUBLE,
  TokubetsuTaxKin DOUBLE,
  TokubetsuTaxRitsu DOUBLE,
  UpdateDay DATETIME,
  UpdateUser LONGTEXT,
  Yobi1Kin DOUBLE,
  Yobi1Name TEXT(255),
  Yobi2Kin DOUBLE,
  Yobi2Name TEXT(255),
  Yobi2TaxKin DOUBLE,
  Yobi2TaxRitsu DOUBLE
);

-- TblDtShahanSubFuzoku (columns as the code names them; one row per OrderNo: the accessory lines 1-9 of fAccessories
-- as faMain saves them; the cost lines FusokuGenkaUnit/Kei1-9 and FusokuGenkaTotal are added by the table check,
-- 012 ComMjTableCheck.Steps017To025.vb, to this table and to TblDtShahanSubFuzokuT)
CREATE TABLE TblDtShahanSubFuzoku (
  OrderNo LONG,
  FusokuhinCD1 LONG, FusokuhinCD2 LONG, FusokuhinCD3 LONG, FusokuhinCD4 LONG, FusokuhinCD5 LONG, FusokuhinCD6 LONG, FusokuhinCD7 LONG, FusokuhinCD8 LONG, FusokuhinCD9 LONG,
  FusokuhinNm1 TEXT(255), FusokuhinNm2 TEXT(255), FusokuhinNm3 TEXT(255), FusokuhinNm4 TEXT(255), FusokuhinNm5 TEXT(255), FusokuhinNm6 TEXT(255), FusokuhinNm7 TEXT(255), FusokuhinNm8 TEXT(255), FusokuhinNm9 TEXT(255),
  FusokuhinSU1 DOUBLE, FusokuhinSU2 DOUBLE, FusokuhinSU3 DOUBLE, FusokuhinSU4 DOUBLE, FusokuhinSU5 DOUBLE, FusokuhinSU6 DOUBLE, FusokuhinSU7 DOUBLE, FusokuhinSU8 DOUBLE, FusokuhinSU9 DOUBLE,
  FusokuhinUnitPrice1 DOUBLE, FusokuhinUnitPrice2 DOUBLE, FusokuhinUnitPrice3 DOUBLE, FusokuhinUnitPrice4 DOUBLE, FusokuhinUnitPrice5 DOUBLE, FusokuhinUnitPrice6 DOUBLE, FusokuhinUnitPrice7 DOUBLE, FusokuhinUnitPrice8 DOUBLE, FusokuhinUnitPrice9 DOUBLE,
  FusokuhinMeisaiKin1 DOUBLE, FusokuhinMeisaiKin2 DOUBLE, FusokuhinMeisaiKin3 DOUBLE, FusokuhinMeisaiKin4 DOUBLE, FusokuhinMeisaiKin5 DOUBLE, FusokuhinMeisaiKin6 DOUBLE, FusokuhinMeisaiKin7 DOUBLE, FusokuhinMeisaiKin8 DOUBLE, FusokuhinMeisaiKin9 DOUBLE
);

-- TblDtShahanSubFuzokuT (columns as the code names them; one row per OrderNo: the special-specification lines 10-18
-- of fAccessories as faMain saves them, numbered 1-9 as the old-data export, MjMyPrj P_DeleteOldDataSubPutShahanDat, reads them)
CREATE TABLE TblDtShahanSubFuzokuT (
  OrderNo LONG,
  FusokuhinCD1 LONG, FusokuhinCD2 LONG, FusokuhinCD3 LONG, FusokuhinCD4 LONG, FusokuhinCD5 LONG, FusokuhinCD6 LONG, FusokuhinCD7 LONG, FusokuhinCD8 LONG, FusokuhinCD9 LONG,
  FusokuhinNm1 TEXT(255), FusokuhinNm2 TEXT(255), FusokuhinNm3 TEXT(255), FusokuhinNm4 TEXT(255), FusokuhinNm5 TEXT(255), FusokuhinNm6 TEXT(255), FusokuhinNm7 TEXT(255), FusokuhinNm8 TEXT(255), FusokuhinNm9 TEXT(255),
  FusokuhinSU1 DOUBLE, FusokuhinSU2 DOUBLE, FusokuhinSU3 DOUBLE, FusokuhinSU4 DOUBLE, FusokuhinSU5 DOUBLE, FusokuhinSU6 DOUBLE, FusokuhinSU7 DOUBLE, FusokuhinSU8 DOUBLE, FusokuhinSU9 DOUBLE,
  FusokuhinUnitPrice1 DOUBLE, FusokuhinUnitPrice2 DOUBLE, FusokuhinUnitPrice3 DOUBLE, FusokuhinUnitPrice4 DOUBLE, FusokuhinUnitPrice5 DOUBLE, FusokuhinUnitPrice6 DOUBLE, FusokuhinUnitPrice7 DOUBLE, FusokuhinUnitPrice8 DOUBLE, FusokuhinUnitPrice9 DOUBLE,
  FusokuhinMeisaiKin1 DOUBLE, FusokuhinMeisaiKin2 DOUBLE, FusokuhinMeisaiKin3 DOUBLE, FusokuhinMeisaiKin4 DOUBLE, FusokuhinMeisaiKin5 DOUBLE, FusokuhinMeisaiKin6 DOUBLE, FusokuhinMeisaiKin7 DOUBLE, FusokuhinMeisaiKin8 DOUBLE, FusokuhinMeisaiKin9 DOUBLE
);

-- TblDtShahanSubKappu (columns as the code names them)
CREATE TABLE TblDtShahanSubKappu (
  DateKappuPayEnd TEXT(255),
  DateKappuPaySta TEXT(255),
  KappuBackMargin TEXT(255),
  KappuBankBlanchNm TEXT(255),
  KappuBankName TEXT(255),
  KappuBonusKaisu DOUBLE,
  KappuBonusKasanKin DOUBLE,
  KappuBonusMM1 TEXT(255),
  KappuBonusMM2 TEXT(255),
  KappuBonusNormalKaisu DOUBLE,
  KappuContractNo LONG,
  KappuHyoKind TEXT(255),
  KappuKeisanKbn LONG,
  KappuPayDay TEXT(10),
  KappuPayKaisu2 TEXT(255),
  KappuShiharaiHohoKbn LONG,
  KappuShiharaiKaisu DOUBLE,
  KappuShiharaiKaisu1 TEXT(255),
  KappuShiharaiKaisu2 TEXT(255),
  KappuShiharaiKin1 TEXT(255),
  KappuShiharaiKin2 TEXT(255),
  KappuTesuryoRitsu DOUBLE,
  OrderNo LONG
);

-- TblDtShahanSubNotes (columns as the code names them)
CREATE TABLE TblDtShahanSubNotes (
  CustomerBD TEXT(50),
  CustomerGroupName TEXT(255),
  CustomerStaffName TEXT(255),
  CutomerBanchi TEXT(50),
  CutomerBuillName TEXT(255),
  CutomerChoikiName TEXT(255),
  CutomerCityCd LONG,
  CutomerCityName TEXT(255),
  CutomerPostNo TEXT(50),
  CutomerPrefName TEXT(255),
  CutomerRoomNo TEXT(50),
  CutomerTelNo TEXT(50),
  CutomerTel_CellNo TEXT(50),
  CutomerTel_FaxNo TEXT(50),
  CutomerTel_InSideNo TEXT(50),
  DateShitadoriSatei TEXT(255),
  DateShitadoriShaken TEXT(255),
  KatashikiNo TEXT(50),
  Notes LONGTEXT,
  OrderNo LONG,
  RuibetsuNo TEXT(50),
  ShidadoriJibaisekiMikeikaKin DOUBLE,
  ShitadoriCarKindNm TEXT(255),
  ShitadoriCarName TEXT(255),
  ShitadoriJidoshaZeiMikeikaKin DOUBLE,
  ShitadoriKatashiki TEXT(255),
  ShitadoriNenshikiGengo TEXT(255),
  ShitadoriNenshikiNen TEXT(255),
  ShitadoriNumPlateKigo TEXT(255),
  ShitadoriNumPlateNum1 TEXT(255),
  ShitadoriNumPlateNum2 TEXT(255),
  ShitadoriRikuunKyoku TEXT(255),
  ShitadoriShadaiBango TEXT(255),
  ShitadoriShiyoshaNm TEXT(255),
  ShitadoriShoyushaNm TEXT(255),
  ShitadoriSokoKyori TEXT(255),
  ShitadoriZansaiPayHoho TEXT(255),
  ShokaishaBanchi TEXT(255),
  ShokaishaBuillName TEXT(255),
  ShokaishaCd LONG,
  ShokaishaChoikiName TEXT(255),
  ShokaishaCityCd LONG,
  ShokaishaCityName TEXT(255),
  ShokaishaNm TEXT(255),
  ShokaishaPostNo TEXT(255),
  ShokaishaPrefName TEXT(255),
  ShokaishaRoomNo TEXT(255),
  TorokuMeigiBanchi TEXT(255),
  TorokuMeigiBuillName TEXT(255),
  TorokuMeigiCd LONG,
  TorokuMeigiChoikiName TEXT(255),
  TorokuMeigiCityCd LONG,
  TorokuMeigiCityName TEXT(255),
  TorokuMeigiNm TEXT(255),
  TorokuMeigiPostNo TEXT(255),
  TorokuMeigiPrefName TEXT(255),
  TorokuMeigiRoomNo TEXT(255)
);

-- TblDtShahanSubSaleCar (columns as the code names them)
CREATE TABLE TblDtShahanSubSaleCar (
  BodyColor TEXT(50),
  CarKindNm TEXT(255),
  CarName TEXT(255),
  DateNoki TEXT(50),
  DateShaken TEXT(50),
  Doors INTEGER,
  GendokiKatashiki TEXT(50),
  Gengo TEXT(255),
  GradeType TEXT(50),
  Haikiryo TEXT(255),
  HaikiryoUnit TEXT(50),
  HaikiryoUnit1 TEXT(50),
  HaikiryoUnit2 TEXT(50),
  Hensokuki TEXT(50),
  JidoshaShubetsu DOUBLE,
  JikaJigyoKbn TEXT(50),
  JoshaTeiin1 INTEGER,
  JoshaTeiin2 INTEGER,
  Katashiki TEXT(50),
  KatashikiNo TEXT(50),
  Nenshiki_Keishiki TEXT(255),
  NumPlateKigo TEXT(50),
  NumPlateNum1 TEXT(50),
  NumPlateNum2 TEXT(50),
  OrderNo LONG,
  RikuunKyoku TEXT(50),
  RuibetsuNo TEXT(50),
  SadaiSekisai1 TEXT(255),
  ShadaiBango TEXT(50),
  SharyoJuryo INTEGER,
  ShinChuKbn TEXT(50),
  ShireSharyoKey LONG,
  ShiyoKbn LONG,
  SoHaikiryo1 DOUBLE,
  SoHaikiryo2 DOUBLE,
  SoHaikiryoView1 TEXT(50),
  SoHaikiryoView2 TEXT(50),
  Sobihin LONGTEXT,
  SokoKyori TEXT(50),
  TenknboUmu TEXT(255),
  Youto TEXT(50),
  sharyoSojuryo1 INTEGER,
  sharyoSojuryo2 INTEGER
);

-- TblDtShahanSubShokeihi (columns as the code names them)
CREATE TABLE TblDtShahanSubShokeihi (
  JafKanyuRyo TEXT(255),
  JibaisekiHokenMM TEXT(255),
  JibaisekiHokenryoKin DOUBLE,
  JidoshaShtokuZeiKin DOUBLE,
  JidoshaZeiKin DOUBLE,
  JidoshaZeiStaMM TEXT(255),
  JidoushaJuryoZeiKin DOUBLE,
  KensaTorokuDaikoHiyo TEXT(255),
  KensaTorokuKin DOUBLE,
  NiniHokenGenteiShurui TEXT(255),
  NiniHokenKin CURRENCY,
  NiniHokenSharyoKin CURRENCY,
  NiniHokenSharyoMensekiKin CURRENCY,
  NiniHokenSharyoShurui LONG,
  NiniHokenShurui TEXT(255),
  NiniHokenTaibutsuKbn LONG,
  NiniHokenTaibutsuKin CURRENCY,
  NiniHokenTaibutsuMensekiKin CURRENCY,
  NiniHokenTaibutsuShurui LONG,
  NiniHokenTaijinKbn LONG,
  NiniHokenTaijinKin CURRENCY,
  NiniHokenTaijinShurui LONG,
  NiniHokenTojoshaKin CURRENCY,
  NiniHokenTojoshaShurui LONG,
  NoshaHiyo TEXT(255),
  OrderNo LONG,
  ShakoShomeiDaikoHiyo TEXT(255),
  ShakoShomeiKin DOUBLE,
  ShitadoriAzukariKin DOUBLE,
  ShitadoriSateiryo TEXT(255),
  ShitadorishaDaikoHiyo TEXT(255),
  ShitadorishaMinoZeiKin DOUBLE,
  ShokeihiHiKazeiYobiKin1 TEXT(255),
  ShokeihiHiKazeiYobiKin2 TEXT(255),
  ShokeihiHiKazeiYobiKin3 TEXT(255),
  ShokeihiHiKazeiYobiKin4 TEXT(255),
  ShokeihiHiKazeiYobiNm1 TEXT(255),
  ShokeihiHiKazeiYobiNm2 TEXT(255),
  ShokeihiHiKazeiYobiNm3 TEXT(255),
  ShokeihiHiKazeiYobiNm4 TEXT(255),
  ShokeihiKazeiYobiKin1 TEXT(255),
  ShokeihiKazeiYobiKin2 TEXT(255),
  ShokeihiKazeiYobiKin3 TEXT(255),
  ShokeihiKazeiYobiKin4 TEXT(255),
  ShokeihiKazeiYobiNm1 TEXT(255),
  ShokeihiKazeiYobiNm2 TEXT(255),
  ShokeihiKazeiYobiNm3 TEXT(255),
  ShokeihiKazeiYobiNm4 TEXT(255)
);

-- TblDtZaiko
CREATE TABLE TblDtZaiko (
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
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblDtZaiko_PrimaryKey ON TblDtZaiko (CategoryId,IdKey,BlanchNo,SokoNo);

-- TblDtZaikoIdou; added by the table checks: YobiMemo1, YobiMemo2, YobiMemo3
CREATE TABLE TblDtZaikoIdou (
  BlanchNo LONG,
  SokoNo LONG,
  NyuShukoDay CHAR(10),
  CategoryId LONG,
  IdKey LONG,
  Kubun LONG,
  BlcNo LONG,
  IdouSu DOUBLE,
  ZaikoYobiSu1 DOUBLE,
  ZaikoYobiSu2 DOUBLE,
  ZaikoYobiSu3 DOUBLE,
  OutBlanchNo LONG,
  OutSokoNo LONG,
  InBlanchNo LONG,
  InSokoNo LONG,
  YobiBlanchNo LONG,
  YobiSokoNo LONG,
  KanryoYoteiDay CHAR(10),
  YobiDay1 CHAR(10),
  YobiDay2 CHAR(10),
  YobiDay3 CHAR(10),
  YobiDay4 CHAR(10),
  YobiDay5 CHAR(10),
  ShiiresakiCd LONG,
  ShireTanka DOUBLE,
  ShireKakaku DOUBLE,
  OrderNo LONG,
  OrderBlcNo LONG,
  ShireNo LONG,
  ShireBlcNo LONG,
  HenpinsakiCd LONG,
  YobiCode CHAR(50),
  YobiCodeBlcNo LONG,
  YobiText1 CHAR(50),
  YobiText2 CHAR(50),
  YobiText3 CHAR(50),
  Notes LONGTEXT,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblDtZaikoIdou_PrimaryKey ON TblDtZaikoIdou (BlanchNo,SokoNo,NyuShukoDay,CategoryId,IdKey,Kubun,BlcNo);

-- TblMfBilling (columns as the code names them)
CREATE TABLE TblMfBilling (
  BillingCroupName TEXT(255),
  BillingKana TEXT(255),
  BillingName TEXT(255),
  BillingStaffName TEXT(255),
  CityCd LONG,
  PostNo TEXT(50)
);

-- TblMfBlanch
CREATE TABLE TblMfBlanch (
  BlanchNo LONG,
  BlanchName TEXT(255),
  BlanchNameS TEXT(255),
  BlanchNameKana TEXT(255),
  SortId LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfBlanch_PrimaryKey ON TblMfBlanch (BlanchNo);

-- TblMfCarEtc
CREATE TABLE TblMfCarEtc (
  GrpCd LONG,
  DtlKey LONG,
  Name1 TEXT(255),
  Name2 TEXT(255),
  Kingaku DOUBLE,
  Suryo DOUBLE,
  YobiTxt TEXT(255),
  YobiDbl DOUBLE,
  SORT_ID LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfCarEtc_PrimaryKey ON TblMfCarEtc (GrpCd,DtlKey);

-- TblMfCarKind (columns as the code names them; KindOfCarKey is the AutoNumber every INSERT leaves out)
CREATE TABLE TblMfCarKind (
  CarName TEXT(255),
  CreateDay DATETIME,
  CreateUser LONGTEXT,
  DeleteFlg TEXT(1),
  Doors INTEGER,
  GendokiKatashiki TEXT(50),
  Grade TEXT(50),
  HaikiryoUnit TEXT(50),
  HaikiryoUnit2 TEXT(50),
  Hensokuki TEXT(50),
  JidoshaShubetsu DOUBLE,
  JikaJigyoKbn TEXT(50),
  JikuJuAtoAto INTEGER,
  JikuJuAtoMae INTEGER,
  JikuJuMaeAto INTEGER,
  JikuJuMaeMae INTEGER,
  JoshaTeiin1 INTEGER,
  JoshaTeiin2 INTEGER,
  Katashiki TEXT(50),
  KatashikiNo TEXT(50),
  KindOfCar TEXT(50),
  KindOfCarKey COUNTER PRIMARY KEY,
  MadeCountry TEXT(50),
  NenryoKbnNo TEXT(50),
  NenryoShurui TEXT(50),
  PriceNewCar DOUBLE,
  RuibetsuNo TEXT(50),
  SadaiSekisai1 TEXT(255),
  SadaiSekisai2 DOUBLE,
  SharyoJuryo INTEGER,
  ShataiKeijo TEXT(50),
  ShutokuZEi DOUBLE,
  SizeHaba INTEGER,
  SizeNagasa INTEGER,
  SizeTakasa INTEGER,
  SoHaikiryo TEXT(255),
  SoHaikiryo2 DOUBLE,
  SoHaikiryoView TEXT(50),
  SoHaikiryoView2 TEXT(50),
  SortId LONG,
  UpdateDay DATETIME,
  UpdateUser LONGTEXT,
  YobiStr1 TEXT(50),
  YobiStr2 TEXT(50),
  YobiStr3 TEXT(50),
  YobiStr4 TEXT(50),
  YobiStr5 TEXT(50),
  Youto TEXT(50),
  sharyoSojuryo1 INTEGER,
  sharyoSojuryo2 INTEGER
);

-- TblMfCarName (columns as the code names them; CarNameKey is the AutoNumber every INSERT leaves out)
CREATE TABLE TblMfCarName (
  CarName TEXT(255),
  CarNameKey COUNTER PRIMARY KEY,
  CarNameOld TEXT(255),
  CreateDay DATETIME,
  CreateUser LONGTEXT,
  DeleteFlg TEXT(1),
  SortId LONG,
  UpdateDay DATETIME,
  UpdateUser LONGTEXT
);

-- TblMfCommon
CREATE TABLE TblMfCommon (
  GRP_CD LONG,
  DTL_CD LONG,
  DTL_NM TEXT(255),
  DTL_KN TEXT(255),
  TxtYobi1 TEXT(255),
  TxtYobi2 TEXT(255),
  TxtYobi3 TEXT(255),
  DblYobi1 DOUBLE,
  DblYobi2 DOUBLE,
  DblYobi3 DOUBLE,
  SORT_ID LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfCommon_PrimaryKey ON TblMfCommon (GRP_CD,DTL_CD);

-- TblMfCustomer
CREATE TABLE TblMfCustomer (
  CustomerCd LONG,
  KbnTraide CHAR(2),
  KbnCustomer CHAR(2),
  CutomerName TEXT(255),
  CustomerKana TEXT(255),
  CustomerGroupName TEXT(255),
  CustomerStaffName TEXT(255),
  CustomerBD CHAR(10),
  CityCd LONG,
  PostNo CHAR(8),
  PrefName TEXT(50),
  CityName TEXT(255),
  ChoikiName TEXT(255),
  Banchi TEXT(255),
  BuillName TEXT(255),
  RoomNo TEXT(50),
  TelNo TEXT(50),
  Tel_InSideNo TEXT(50),
  Tel_CellNo TEXT(50),
  Tel_FaxNo TEXT(50),
  WorkCompany TEXT(255),
  WorkPlace TEXT(255),
  WorkTel TEXT(50),
  E_Mail1 TEXT(255),
  E_Mail2 TEXT(255),
  E_MailCell1 TEXT(255),
  E_MailCell2 TEXT(255),
  E_MailKbn CHAR(1),
  E_MailCellKbn CHAR(1),
  AtenaKbn1 CHAR(1),
  AtenaNenga CHAR(1),
  AtenaShochu CHAR(1),
  AtenaEvent CHAR(1),
  BillKubun CHAR(2),
  KeiriCd TEXT(50),
  BillingCd LONG,
  Notes LONGTEXT,
  NotesSecret LONGTEXT,
  StaffName TEXT(255),
  StaffCd LONG,
  BlanchNo LONG,
  PictureName1 TEXT(255),
  PictureName2 TEXT(255),
  PictureName3 TEXT(255),
  PictureName4 TEXT(255),
  PictureName5 TEXT(255),
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfCustomer_PrimaryKey ON TblMfCustomer (CustomerCd);

-- TblMfGrp2
CREATE TABLE TblMfGrp2 (
  GrpName TEXT(255),
  OldName TEXT(255),
  SortId LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);

-- TblMfGrp3 (CP8DB010 argument 3: 分類３設定; the layout of TblMfGrp2)
CREATE TABLE TblMfGrp3 (
  GrpName TEXT(255),
  OldName TEXT(255),
  SortId LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);

-- TblMfGrp4 (CP8DB010 argument 4: 分類４設定; the layout of TblMfGrp2)
CREATE TABLE TblMfGrp4 (
  GrpName TEXT(255),
  OldName TEXT(255),
  SortId LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);

-- TblMfJibasekiHokenryo
CREATE TABLE TblMfJibasekiHokenryo (
  JibasekiShashuKey LONG,
  MonthKey LONG,
  Hokenryo CURRENCY,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfJibasekiHokenryo_PrimaryKey ON TblMfJibasekiHokenryo (JibasekiShashuKey,MonthKey);

-- TblMfJidoshaZei
CREATE TABLE TblMfJidoshaZei (
  ShashuKey LONG,
  NewKbn INTEGER,
  CarTypeName TEXT(255),
  ZeiTypeName TEXT(255),
  ItemName TEXT(255),
  Toroku00 DOUBLE,
  Toroku01 DOUBLE,
  Toroku02 DOUBLE,
  Toroku03 DOUBLE,
  Toroku04 DOUBLE,
  Toroku05 DOUBLE,
  Toroku06 DOUBLE,
  Toroku07 DOUBLE,
  Toroku08 DOUBLE,
  Toroku09 DOUBLE,
  Toroku10 DOUBLE,
  Toroku11 DOUBLE,
  Toroku12 DOUBLE
);

-- TblMfJuryoZei (columns as the code names them)
CREATE TABLE TblMfJuryoZei (
  CarType TEXT(255),
  IdKey INTEGER,
  Years TEXT(255)
);

-- TblMfShohin (PictureName1-5: HAN00020 picture slots)
CREATE TABLE TblMfShohin (
  IdKey LONG,
  Grp1 TEXT(255),
  Grp2 TEXT(255),
  Grp3 TEXT(255),
  Grp4 TEXT(255),
  HINMEI TEXT(255),
  HINMEI_KANA TEXT(255),
  HINMEI_HIDE TEXT(255),
  HINMEI_NOTE LONGTEXT,
  PRICE DOUBLE,
  SP_PRICE1 DOUBLE,
  SP_PRICE2 DOUBLE,
  GENKA DOUBLE,
  UNIT_NM TEXT(50),
  MIN_UNIT DOUBLE,
  MAX_SHOSU INTEGER,
  KazeiKbn INTEGER,
  TaxHoho INTEGER,
  TaxRitsu DOUBLE,
  ZikoKanriKbn INTEGER,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiNum3 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  YobiText3 TEXT(255),
  SortId LONG,
  PictureName1 LONGTEXT,
  PictureName2 LONGTEXT,
  PictureName3 LONGTEXT,
  PictureName4 LONGTEXT,
  PictureName5 LONGTEXT,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfShohin_PrimaryKey ON TblMfShohin (IdKey);

-- TblMfShohinHan (PictureName1-5: HAN00020 picture slots)
CREATE TABLE TblMfShohinHan (
  IdKey LONG,
  Grp1 TEXT(255),
  Grp2 TEXT(255),
  Grp3 TEXT(255),
  Grp4 TEXT(255),
  HINMEI TEXT(255),
  HINMEI_KANA TEXT(255),
  HINMEI_HIDE TEXT(255),
  HINMEI_NOTE LONGTEXT,
  PRICE DOUBLE,
  SP_PRICE1 DOUBLE,
  SP_PRICE2 DOUBLE,
  GENKA DOUBLE,
  UNIT_NM TEXT(50),
  MIN_UNIT DOUBLE,
  MAX_SHOSU INTEGER,
  KazeiKbn INTEGER,
  TaxHoho INTEGER,
  TaxRitsu DOUBLE,
  ZikoKanriKbn INTEGER,
  YobiNum1 DOUBLE,
  YobiNum2 DOUBLE,
  YobiNum3 DOUBLE,
  YobiText1 TEXT(255),
  YobiText2 TEXT(255),
  YobiText3 TEXT(255),
  SortId LONG,
  PictureName1 LONGTEXT,
  PictureName2 LONGTEXT,
  PictureName3 LONGTEXT,
  PictureName4 LONGTEXT,
  PictureName5 LONGTEXT,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfShohinHan_PrimaryKey ON TblMfShohinHan (IdKey);

-- TblMfStaff (columns as the code names them)
CREATE TABLE TblMfStaff (
  Account TEXT(255),
  BlanchNo INTEGER,
  Name1 TEXT(50),
  Name2 TEXT(50),
  NickName TEXT(255),
  SortId LONG,
  StaffIndex TEXT(255),
  UserID LONG
);

-- TblMfZaikoNyuShuKbn
CREATE TABLE TblMfZaikoNyuShuKbn (
  IdKey LONG,
  NyuShukkoName TEXT(255),
  Notes LONGTEXT,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfZaikoNyuShuKbn_PrimaryKey ON TblMfZaikoNyuShuKbn (IdKey);

-- TblMfZaikoSoko
CREATE TABLE TblMfZaikoSoko (
  BlanchNo LONG,
  SokoNo LONG,
  SokoName TEXT(255),
  SokoNameS TEXT(255),
  SortId LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfZaikoSoko_PrimaryKey ON TblMfZaikoSoko (BlanchNo,SokoNo);

-- saved query
CREATE VIEW ViewMfCarEtc5Staff AS SELECT TblMfCarEtc.* FROM TblMfCarEtc WHERE TblMfCarEtc.GrpCd = 5;

-- saved query
CREATE VIEW ViewMfCommon15KbnTraide AS SELECT TblMfCommon.* FROM TblMfCommon WHERE TblMfCommon.GRP_CD = 15;

-- saved query
CREATE VIEW ViewMfCommon16KbnCustomer AS SELECT TblMfCommon.* FROM TblMfCommon WHERE TblMfCommon.GRP_CD = 16;

-- TblMfGrp1
CREATE TABLE TblMfGrp1 (
  Grp1Key LONG,
  GrpName TEXT(255),
  OldName TEXT(255),
  SortId LONG,
  CreateDay DATETIME,
  CreateUser CHAR(50),
  UpdateDay DATETIME,
  UpdateUser CHAR(50),
  DeleteFlg CHAR(1)
);
CREATE UNIQUE INDEX TblMfGrp1_PrimaryKey ON TblMfGrp1 (Grp1Key);

-- rows
INSERT INTO TblMfZaikoSoko (BlanchNo, SokoNo, SokoName, SokoNameS, DeleteFlg) VALUES (1, 1, '本社倉庫', '本社', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (1, '入荷', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (3, '売上', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (4, 'その他現在庫増', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (11, '不良品発生', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (12, 'その他不良在庫増', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (501, '現在庫返品出庫', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (503, '売上返品', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (504, 'その他現在庫減', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (511, '不良在庫返品出庫', '', '0');
INSERT INTO TblMfZaikoNyuShuKbn (IdKey, NyuShukkoName, Notes, DeleteFlg) VALUES (512, 'その他不良在庫減', '', '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (15, 1, '得意先', 'ﾄｸｲｻｷ', 1, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (15, 2, '仕入先', 'ｼｲﾚｻｷ', 2, '0');
-- CTM00010: combo groups of the customer master (10 宛名印刷, 11 メール区分, 12 請求区分 (3 = 請求先指定, BillingCd), 16 顧客区分 (個人 clears the group/staff names)); its Load sets index 0/1 of each
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (10, 1, '印刷する', 'ｲﾝｻﾂｽﾙ', 1, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (10, 2, '印刷しない', 'ｲﾝｻﾂｼﾅｲ', 2, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (11, 1, '送信する', 'ｿｳｼﾝｽﾙ', 1, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (11, 2, '送信しない', 'ｿｳｼﾝｼﾅｲ', 2, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (12, 1, '都度請求', 'ﾂﾄﾞｾｲｷｭｳ', 1, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (12, 2, '締め請求', 'ｼﾒｾｲｷｭｳ', 2, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (12, 3, '請求先指定', 'ｾｲｷｭｳｻｷｼﾃｲ', 3, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (16, 1, '個人', 'ｺｼﾞﾝ', 1, '0');
INSERT INTO TblMfCommon (GRP_CD, DTL_CD, DTL_NM, DTL_KN, SORT_ID, DeleteFlg) VALUES (16, 2, '法人', 'ﾎｳｼﾞﾝ', 2, '0');
-- CP8DB009: displacement units (TblMfCarEtc group 1) and transmissions (group 2); the car screens select unit index 1
INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (1, 1, 'cc', '', 0, 0, '', 0, 1, '0');
INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (1, 2, 'L', '', 0, 0, '', 0, 2, '0');
INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (2, 1, 'AT', '', 0, 0, '', 0, 1, '0');
INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg) VALUES (2, 2, 'MT', '', 0, 0, '', 0, 2, '0');
-- CarPrint8DB fKappu: the instalment-fee tables A (group 101) and B (102), rows 1-18 each (Name1 payment count,
-- Kingaku bonus count, Suryo fee rate %); its Load reads all 36 rows. Shipped unset (rate 0 = not offered).
WITH RECURSIVE n(k) AS (SELECT 1 UNION ALL SELECT k + 1 FROM n WHERE k < 18)
INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg)
SELECT g, k, '0', '', 0, 0, '', 0, k, '0' FROM n, (SELECT 101 AS g UNION ALL SELECT 102);
-- 重量税照会 ComFrmJuryoZei (menu SHIFT+F9; fShokeihi F6 picks from it): its Load fills the reduction kinds from the
-- groups 5000-5050 (until 2016/04), 15000-15070 (until 2017/04), 16000-16050 (new registration from 2017/05) and
-- 16100-16150 (continued inspection from 2017/05), one group a kind (Name1), and selects the kind at index 0, 2, 4, 2
-- of them; each group holds rows by car type (Name2; 乗用(定員10人以下) is selected) and weight (YobiTxt), with the
-- weight tax for 3, 2 and 1 years in Kingaku, Suryo, YobiDbl: yen a year per 0.5 t (軽自動車: per car) times weight
-- and years, reduced amounts rounded down to 100 yen.
WITH k(g, nm, car, kei) AS (VALUES
  (5000, 'エコカー外', 4100, 3300), (5010, '13年経過', 5400, 3900), (5020, '18年経過', 6300, 4400),
  (5030, '免税', 0, 0), (5040, '75%減税', 625, 625), (5050, '50%減税', 1250, 1250),
  (15000, '免税', 0, 0), (15010, '本則税率', 2500, 2500), (15020, 'エコカー外', 4100, 3300),
  (15030, '13年経過', 5700, 4100), (15040, '18年経過', 6300, 4400), (15050, '75%減税', 625, 625),
  (15060, '50%減税', 1250, 1250), (15070, '25%減税', 1875, 1875),
  (16000, '免税', 0, 0), (16010, '75%減税', 625, 625), (16020, '50%減税', 1250, 1250), (16030, '25%減税', 1875, 1875),
  (16040, 'エコカー外', 4100, 3300),
  (16100, '免税', 0, 0), (16110, '本則税率', 2500, 2500), (16120, 'エコカー外', 4100, 3300),
  (16130, '13年経過', 5700, 4100), (16140, '18年経過', 6300, 4400)),
w(u, jo, txt) AS (VALUES (1, 1, '0.5t以下'), (2, 1, '1.0t以下'), (3, 1, '1.5t以下'), (4, 1, '2.0t以下'),
  (5, 1, '2.5t以下'), (6, 1, '3.0t以下'), (7, 0, '―'))
INSERT INTO TblMfCarEtc (GrpCd, DtlKey, Name1, Name2, Kingaku, Suryo, YobiTxt, YobiDbl, SORT_ID, DeleteFlg)
SELECT g, u, nm, CASE jo WHEN 1 THEN '乗用(定員10人以下)' ELSE '軽自動車' END,
  (CASE jo WHEN 1 THEN car * u ELSE kei END) * 3 / 100 * 100,
  (CASE jo WHEN 1 THEN car * u ELSE kei END) * 2 / 100 * 100, txt,
  (CASE jo WHEN 1 THEN car * u ELSE kei END) / 100 * 100, 0, '0'
FROM k, w;
