-- Schema and first-run rows for the RenleTia hospital program (MariaDB 10.11).
-- Load into an empty database: scripts/db.sh DBNAME. Tables and columns are the ones the
-- program's SQL (RenleTia/src, ZenleRio) reads and writes, including the columns
-- PosReports.AlterStatement adds; the tables PosReports.CreateTableStatement creates are
-- copied from it, so both routines find everything already in place.
-- useractivitiesmaster and reportmaster stay empty: PosReports.DefaultUserMenu and
-- DefaultReportMaster fill them.

CREATE TABLE branchmaster (
  Branchid decimal(18,0),
  BranchName varchar(100),
  BshortName varchar(100),
  BranchCode decimal(10,0),
  Address1 varchar(100),
  Address2 varchar(100),
  Address3 varchar(100),
  Phone1 varchar(20),
  Phone2 varchar(20),
  Phone3 varchar(20)
);
CREATE TABLE ipddefaultvalues (
  BRANCHID decimal(18,0),
  PAYMENTMODEID decimal(18,0),
  PAYMENTTYPEID decimal(18,0),
  REFUNDID decimal(18,0),
  CREDITNOTEID decimal(18,0),
  PANELID decimal(18,0),
  IPDTYPEID decimal(18,0),
  VISITTYPEID decimal(18,0),
  INSURANCEID decimal(18,0),
  REFEREDTYPEID decimal(18,0),
  RELIGIONID decimal(18,0),
  DRID decimal(18,0),
  DEPTID decimal(18,0),
  IPDADVTYPEID decimal(18,0),
  MANUALIPDNO int DEFAULT 0,
  STOREITPID decimal(18,0),
  STORERFSID decimal(18,0),
  STORERFPID decimal(18,0),
  PHARMACYSTOCKDATE date,
  PREVSERVICEID decimal(18,0),
  STOREITSID decimal(18,0),
  LABDEPTID decimal(18,0),
  DISCHARGESTATUSID decimal(18,0),
  REVISITID decimal(18,0),
  RegLablePrint int DEFAULT 0,
  ImgFolderPath varchar(150),
  IPDNoManual decimal(1) Default 0,
  LogoPath varchar(150) Default '-',
  LogoPath1 varchar(150) Default '-',
  WaterMarkPath varchar(150) Default '-',
  NoOfLinesForHdr decimal(10) Default 0,
  NoOfLinesForFooter decimal(10) Default 0,
  dbBackUpPath varchar(150) Default '-',
  PrintonLetterHead decimal(1) Default 0,
  ReportHeaderBlack decimal(1) Default 0,
  ipdRctHalfPage decimal(1) Default 0,
  opdRctHalfPage decimal(1) Default 0,
  PrintOPDReceiptAuto decimal(1) Default 0,
  PrintOPDLabelAuto decimal(1) Default 0,
  NewERAOPDLabel decimal(10) Default 0,
  DStateID decimal(15) Default 0,
  DDistrictID decimal(15) Default 0
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE favouchersetting (
  VTypeID decimal(10,0) DEFAULT NULL,
  AdvanceAgstSale decimal(10,0) DEFAULT NULL,
  ConfirmManually decimal(10,0) DEFAULT NULL,
  HOFactoryFlag decimal(10,0) DEFAULT NULL,
  VoucherNumbering varchar(1) DEFAULT NULL,
  BackDateEntry decimal(10,0) DEFAULT NULL,
  debitorGpID decimal(10,0) DEFAULT NULL,
  CreditorGpID decimal(10,0) DEFAULT NULL,
  RndOffAcID decimal(10,0) DEFAULT NULL,
  PurchaseGpID decimal(10,0) DEFAULT NULL,
  SaleGpID decimal(10,0) DEFAULT NULL,
  RebateAcID decimal(10,0) DEFAULT NULL,
  BRANCHID decimal(10,0) NOT NULL,
  COMPANYID decimal(10,0) DEFAULT NULL,
  UserID decimal(10,0) DEFAULT NULL,
  Edate datetime DEFAULT NULL,
  BankGPID decimal(10,0) DEFAULT NULL,
  SaleReturnSeriesID decimal(10,0) DEFAULT NULL,
  StoreMRNNo varchar(1) DEFAULT NULL,
  SaleBillNo varchar(1) DEFAULT NULL,
  CashSalePartyId decimal(10,0) DEFAULT NULL,
  CashPurchasePartyId decimal(10,0) DEFAULT NULL,
  ExciseOnBasic decimal(10,0) DEFAULT NULL,
  ShowFGInIssue decimal(10,0) DEFAULT NULL,
  DefaultBankId decimal(10,0) DEFAULT NULL,
  PaymentModeId decimal(10,0) DEFAULT NULL,
  AdvVoucherNo decimal(10,0) DEFAULT NULL,
  OrderZeroAmtRecord decimal(10,0) DEFAULT NULL,
  SaleZeroAmtRecord decimal(10,0) DEFAULT NULL,
  ExcisePayableAcID decimal(10,0) DEFAULT NULL,
  ExciseAnnRow decimal(10,0) DEFAULT NULL,
  ExcisePosting decimal(10,0) DEFAULT NULL,
  SaleExcisePosting decimal(10,0) DEFAULT NULL,
  PurchaseExcisePosting decimal(10,0) DEFAULT NULL,
  SaleOrderPhotoPrint decimal(10,0) DEFAULT NULL,
  OrderQtyInCarons decimal(10,0) DEFAULT NULL,
  BillFormat varchar(1) DEFAULT NULL,
  IsPharmaClient decimal(10,0) DEFAULT NULL,
  VenderType decimal(10,0) DEFAULT NULL,
  IncomeGroupId decimal(10,0) DEFAULT NULL,
  ExpenseGroupID decimal(10,0) DEFAULT NULL,
  TDSGroupId decimal(10,0) DEFAULT NULL,
  PONUMBERS varchar(1) DEFAULT NULL,
  NRGPNUMBERS varchar(1) DEFAULT NULL,
  RGPNUMBERS varchar(1) DEFAULT NULL,
  SONUMBERS varchar(1) DEFAULT NULL,
  POAmmendmentNo decimal(10,0) DEFAULT NULL,
  ShowTollBar decimal(10,0) DEFAULT NULL,
  IssueStartNo decimal(10,0) DEFAULT NULL,
  IndentStartNo decimal(10,0) DEFAULT NULL,
  ConsumptionRate decimal(10,0) DEFAULT NULL,
  ShowInputCreditLine decimal(10,0) DEFAULT NULL,
  POIPytProcessId decimal(10,0) DEFAULT NULL,
  POPrintLandScape decimal(10,0) DEFAULT NULL,
  VoucherPrintHalfPage decimal(10,0) DEFAULT NULL,
  InvioceProcedure varchar(255) DEFAULT NULL,
  ItemStageFGID decimal(10,0) DEFAULT NULL,
  ItemStageRMID decimal(10,0) DEFAULT NULL,
  ItemStageTDID decimal(10,0) DEFAULT NULL,
  ShowAboutUs decimal(10,0) DEFAULT NULL,
  ImprestAcID decimal(10,0) DEFAULT NULL,
  ImprestVcID decimal(10,0) DEFAULT NULL,
  HdrFnt decimal(10,0) DEFAULT NULL,
  GSTAPPLICABLE decimal(10,0) DEFAULT NULL,
  logoPath varchar(255) DEFAULT NULL,
  DefPurchaseAcId decimal(18,0) DEFAULT NULL,
  DefSaleAcId decimal(18,0) DEFAULT NULL,
  CashAccountId decimal(18) Default 0,
  PRIMARY KEY (BRANCHID)
);
CREATE TABLE idcontrol (
  KeyIdValue decimal(18,0) DEFAULT 0,
  EmpID decimal(18,0) DEFAULT 0,
  bkpID decimal(15)
);
CREATE TABLE control (
  VOUCHERNOSELECTION varchar(1),
  JournalVoucherNo decimal(18,0) DEFAULT 0,
  CashVoucherNo decimal(18,0) DEFAULT 0,
  BankVoucherNo decimal(18,0) DEFAULT 0,
  BRANCHID decimal(18,0)
);
CREATE TABLE useractivitiesmaster (
  ActivityId decimal(18,0),
  ActivityName varchar(100),
  Department varchar(100),
  MenuName varchar(100),
  discountinued varchar(1),
  edate datetime,
  etime varchar(10),
  userid decimal(18,0),
  BRANCHID decimal(18,0),
  COMPANYID decimal(18,0),
  frmName Varchar(100) Default '-',
  TCODEorder int Default 0,
  IsSubMenu Int Default 0,
  TCode varchar(10) Default '-'
);
CREATE TABLE userdepartmentrights (
  TCODESR numeric(10) Default 0,
  CURRENTTCODE numeric(10) Default 0
);
CREATE TABLE usermaster (
  userid decimal(18,0),
  username varchar(100),
  empname varchar(100),
  EmpID decimal(18,0) DEFAULT 0,
  UserRoleID decimal(18,0),
  UserMobile varchar(20),
  UserEmail varchar(100),
  suspended int DEFAULT 0
);
CREATE TABLE userrole (
  id decimal(18,0),
  description varchar(100)
);
CREATE TABLE reportmaster (
  MASTERID decimal(18,0),
  DISPLAYNAME varchar(100),
  BRANCHID decimal(18,0),
  COMPANYID decimal(18,0),
  USERID decimal(18,0),
  EDATE datetime,
  IDFIELDNAME varchar(100),
  TABLENAME varchar(100),
  ALIASNAME varchar(100),
  TEXTFILEDNAME varchar(100),
  SqlQuery varchar(1000) Default '-'
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE intposting (
  AccountID Decimal(15),
  AcCatID Decimal(15),
  AcTypeID Decimal(15),
  DueAmt Decimal(15,2),
  IntAmt Decimal(15,2),
  PostingDate DateTime,
  UserID decimal(10),
  edate datetime,
  branchid decimal(10),
  IntPeriod Varchar(200),
  VoucherNo decimal(15)
);
CREATE TABLE patientmaster (
  PatientID decimal(18,0),
  PatientCode varchar(20),
  prefix varchar(20),
  FIRSTNAME varchar(100),
  LASTNAME varchar(100),
  PatientName varchar(100),
  AGEYRS decimal(5,0),
  PATIENTAGEMONTHS decimal(5,0),
  PATIENTAGEDAYS decimal(5,0),
  SEX varchar(20),
  PATIENTEMAIL varchar(100),
  ADDRESS1 varchar(100),
  ADDRESS2 varchar(100),
  CITYNAME varchar(100),
  PINCODE varchar(20),
  PHONE1 varchar(20),
  PHONE2 varchar(20),
  mobileno varchar(20),
  RELIGIONID decimal(18,0),
  COUNTRYID decimal(18,0),
  OCCUPATION varchar(100),
  STATEID decimal(18,0),
  DistrictID decimal(18,0),
  GPREGIX varchar(20),
  GARDIANNAME varchar(100),
  PANELID decimal(18,0),
  HSNO varchar(20),
  HSTYPE varchar(20),
  PANNO varchar(20),
  MARRIED varchar(1),
  MOTHERNAME varchar(100),
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userid decimal(18,0),
  EDATE datetime,
  dob date,
  UID decimal(15)
);
CREATE TABLE registration (
  REGID decimal(18,0),
  RegDate date,
  REGTIME varchar(10),
  RegNo decimal(18,0),
  REGSRNO varchar(20),
  PatientID decimal(18,0),
  AGEYRS decimal(5,0),
  PATIENTAGEMONTHS decimal(5,0),
  PATIENTAGEDAYS decimal(5,0),
  OPDTYPEID decimal(18,0),
  REFDRID decimal(18,0),
  PANELID decimal(18,0),
  DRINCHARGEID decimal(18,0),
  VISITTYPEID decimal(18,0),
  RegAmount decimal(18,2) DEFAULT 0,
  REGPAIDAMT decimal(18,2) DEFAULT 0,
  BRANCHID decimal(18,0),
  COMPANYID decimal(18,0),
  userid decimal(18,0),
  edate datetime,
  SRPREFIX varchar(20),
  REGBALAMT decimal(18,2) DEFAULT 0,
  CARDNO varchar(20),
  deptid decimal(18,0),
  IsNew varchar(1),
  OPCARDPRINTEDNO decimal(18,0),
  RFILENO varchar(20),
  cFyID decimal(10) Default 0,
  PaymentID decimal(18,0),
  Consultationdone int DEFAULT 0,
  PaymentNo decimal(18,0),
  REGCANCEL int DEFAULT 0
);
CREATE TABLE opdheader (
  OPDID decimal(18,0),
  OPDNo decimal(18,0),
  opddate date,
  OPDTIME varchar(10),
  PatientID decimal(18,0),
  AGEYRS decimal(5,0),
  PATIENTAGEMONTHS decimal(5,0),
  PATIENTAGEDAYS decimal(5,0),
  REFDRID decimal(18,0),
  PANELID decimal(18,0),
  DRINCHARGEID decimal(18,0),
  BRANCHID decimal(18,0),
  CompanyID decimal(18,0),
  userid decimal(18,0),
  EDATE datetime,
  OPDTYPEID decimal(18,0),
  deptid decimal(18,0),
  INSURANCEID decimal(18,0),
  OPDSRNO varchar(20),
  OPDAMT decimal(18,2) DEFAULT 0,
  OPDBALAMT decimal(18,2) DEFAULT 0,
  paidamt decimal(18,2) DEFAULT 0,
  CARDNO varchar(20),
  cFyID decimal(10) Default 0,
  IsLabBilling decimal(10) Default 0,
  OPDCANCELSTATUS int DEFAULT 0,
  LABID decimal(18,0) DEFAULT 0
);
CREATE TABLE opddetail (
  OPDID decimal(18,0),
  OPDDATE date,
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userId decimal(18,0),
  EDATE datetime,
  SERVICEID decimal(18,0),
  QUANTITY decimal(18,2) DEFAULT 0,
  Rate decimal(18,2) DEFAULT 0,
  AMOUNT decimal(18,2) DEFAULT 0,
  ORGIONALRATE decimal(18,2) DEFAULT 0,
  DISCPER decimal(18,2) DEFAULT 0,
  DISCAMT decimal(18,2) DEFAULT 0,
  NETAMT decimal(18,2) DEFAULT 0,
  CONSULTANTID decimal(18,0),
  CONSULTANTCUTPER decimal(18,2) DEFAULT 0,
  CONSULTANTCUTAMT decimal(18,2) DEFAULT 0,
  PACKAGEID decimal(18,0),
  LineNo decimal(18,0),
  AMTPAID decimal(18,2) DEFAULT 0,
  REPEATORDERTYPE varchar(1),
  PAYMENTID decimal(18,0),
  discremarks varchar(250),
  discrctno varchar(20)
);
CREATE TABLE paymentdetail (
  TransID decimal(18,0),
  PAYMENTTYPEID decimal(18,0),
  PAYMENTMODEID decimal(18,0),
  PaidAmount decimal(18,2) DEFAULT 0,
  CHQNO varchar(20),
  BANKNAME varchar(100),
  PAYMENTID decimal(18,0),
  RECEIPTNO decimal(18,0),
  PYTTime varchar(10),
  CCHOLDERNAME varchar(100),
  CCEXPIRY varchar(20),
  BRANCHID decimal(18,0),
  EDATE datetime,
  OLDReceiptNo varchar(20),
  RPREFIX varchar(20),
  receiptdate date,
  PYTREMARKS varchar(250),
  userid decimal(18,0),
  TRANSNAME varchar(20),
  cFyID decimal(10) Default 0,
  IPDLabBilling decimal(10) Default 0,
  cancelstatus varchar(1),
  LABID decimal(10) Default 0,
  OriginalAmt decimal(18,0) Default 0,
  cancelremarks varchar(250),
  CHQDT date,
  CompanyID decimal(18,0)
);
CREATE TABLE paymentmode (
  PYTMODEID decimal(18,0),
  PYTTYPE varchar(100),
  PYTMODETAG varchar(20),
  BRANCHID decimal(18,0)
);
CREATE TABLE paymenttypemaster (
  PYTTYPEID decimal(18,0),
  PYTMODE varchar(100),
  BRANCHID decimal(18,0)
);
CREATE TABLE opdtype (
  OPDTYPEID decimal(18,0),
  OPDTYPE varchar(100),
  BRANCHID decimal(18,0)
);
CREATE TABLE panelmaster (
  PANELID decimal(18,0),
  PANELNAME varchar(100),
  NotInuse int DEFAULT 0,
  BRANCHID decimal(18,0)
);
CREATE TABLE departmentmaster (
  deptid decimal(18,0),
  deptname varchar(100),
  DISPORDER int DEFAULT 0,
  IPDDETAIL varchar(1),
  OPDDETAILS varchar(1),
  NotInUse int DEFAULT 0,
  branchid decimal(18,0),
  edate datetime,
  userid decimal(18,0)
);
CREATE TABLE consultantmaster (
  ConsultantID decimal(18,0),
  prefix varchar(20),
  consultantName varchar(100),
  deptid decimal(18,0),
  EmpUserId decimal(18,0),
  DrSpl1 varchar(100),
  DrSpl2 varchar(100),
  CONSULTANTSPECIALITY decimal(18,0),
  NOTINUSE int DEFAULT 0,
  DispOrder int DEFAULT 0,
  CONSULTANTADDRESS varchar(100),
  CONSULTANTOPDRATE decimal(18,2) DEFAULT 0,
  CONSULTANTIPDRATE decimal(18,2) DEFAULT 0,
  REFERENCEONLY int DEFAULT 0,
  CONSULTANTADDRESS1 varchar(100),
  CONSULTANTCITY varchar(100),
  CONSULTANTSTATEID decimal(18,0),
  CONSULTANTPIN varchar(20),
  CONSULTANTPHONE1 varchar(20),
  CONSULTANTPHONE2 varchar(20),
  CONSULTANTREVISITRATE decimal(18,2) DEFAULT 0,
  CONSULTANTHALFVISITRATE decimal(18,2) DEFAULT 0,
  CONSULTANTNIGHTRATE decimal(18,2) DEFAULT 0,
  CONSULTANTEMERGENCYRATE decimal(18,2) DEFAULT 0,
  CONSULTANTTYPEID decimal(18,0),
  CONSULTANTEMAILID varchar(100),
  CONSULTANTVISITTYPE varchar(20),
  CONSULTANTDOB date,
  CONSULTANTDOJ date,
  BRANCHID decimal(18,0),
  UserID decimal(18,0),
  EDATE datetime
);
CREATE TABLE specialitymaster (
  SPLID decimal(18,0),
  SPLNAME varchar(100),
  branchid decimal(18,0),
  edate datetime,
  Userid decimal(18,0),
  DispOrder int DEFAULT 0
);
CREATE TABLE servicemaster (
  SERVICEID decimal(18,0),
  SERVICENAME varchar(100),
  OPDRate decimal(18,2) DEFAULT 0,
  IPDRate decimal(18,2) DEFAULT 0,
  deptid decimal(18,0),
  DRREQ int DEFAULT 0,
  NOTINUSE int DEFAULT 0,
  BRANCHID decimal(18,0),
  edate datetime,
  UserID decimal(18,0),
  SPLID decimal(18,0)
);
CREATE TABLE packagemaster (
  PackageID decimal(18,0),
  PackageNo decimal(18,0),
  PackageDesc varchar(100),
  Packagedeptid decimal(18,0),
  PackageCost decimal(18,2) DEFAULT 0,
  DETAILEDINOPD int DEFAULT 0,
  DETAILEDINIPD int DEFAULT 0,
  branchid decimal(18,0),
  CompanyId decimal(18,0),
  userId decimal(18,0),
  EDATE datetime,
  CONSUMEABLECOSTEXTRA decimal(18,2) DEFAULT 0,
  NotInUse int DEFAULT 0
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE packagedetail (
  PackageID decimal(18,0),
  SERVICEID decimal(18,0),
  QUANTITY decimal(18,0),
  Rate decimal(18,2),
  Amount decimal(18,0),
  ORGIONALRATE decimal(18,0),
  DISCPER decimal(18,0),
  DISCAMT decimal(18,0),
  NETAMT decimal(18,0),
  CONSULTANTID decimal(18,0),
  CONSULTANTCUTPER decimal(18,0),
  ItemLineNo decimal(18,0),
  REPEATORDERTYPE decimal(18,0),
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userId decimal(18,0),
  EDATE DateTime
);
CREATE TABLE opdprefixmaster (
  PrefixId decimal(18,0),
  PrefixName varchar(100),
  Branchid decimal(18,0)
);
CREATE TABLE religionmaster (
  ReligionID decimal(18,0),
  ReligionName varchar(100),
  Branchid decimal(18,0)
);
CREATE TABLE statemaster (
  StateID decimal(18,0),
  StateName varchar(100)
);
CREATE TABLE districtmaster (
  DistrictID decimal(18,0),
  Name varchar(100),
  STATEID decimal(18,0)
);
CREATE TABLE insurancemaster (
  INSURANCEID decimal(18,0),
  INSURANCECOMPNAME varchar(100),
  BRANCHID decimal(18,0)
);
CREATE TABLE referedtypemaster (
  REFERTYPEID decimal(18,0),
  REFERTYPE varchar(100)
);
CREATE TABLE drnotes (
  TrnID decimal(18,0),
  RefID decimal(18,0),
  OPIPTag int DEFAULT 0,
  PatientID decimal(18,0),
  NDate date,
  NTime varchar(10),
  Description varchar(1000),
  ConsultantId decimal(18,0),
  Branchid decimal(18,0),
  UserId decimal(18,0),
  Edate datetime
);
CREATE TABLE patientprescription (
  TransID decimal(18,0),
  PatientID decimal(18,0),
  OPIPTag int DEFAULT 0,
  ItemID decimal(18,0),
  NoofDays decimal(18,0),
  Pridiocity varchar(100),
  DrRemarks varchar(250),
  Branchid decimal(18,0),
  userid decimal(18,0),
  edate datetime,
  PDate date,
  PTime varchar(10),
  ConsultantID decimal(18,0)
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE sexmaster (
  SexID decimal(10,0) NOT NULL,
  SexName varchar(20) DEFAULT NULL,
  Branchid decimal(10,0) DEFAULT NULL,
  CompanyId decimal(10,0) DEFAULT NULL,
  Userid decimal(10,0) DEFAULT NULL,
  edate date DEFAULT NULL,
  notinuse int(11) DEFAULT '0',
  PRIMARY KEY(SexID)
);
CREATE TABLE ipdheader (
  IPDID decimal(18,0),
  IPDNO decimal(18,0),
  IPDdate date,
  ADMISSIONDATE date,
  PatientID decimal(18,0),
  AGEYRS decimal(5,0),
  PATIENTAGEMONTHS decimal(5,0),
  PATIENTAGEDAYS decimal(5,0),
  OPDID decimal(18,0),
  REFDRID decimal(18,0),
  PANELID decimal(18,0),
  DRINCHARGEID decimal(18,0),
  BRANCHID decimal(18,0),
  CompanyID decimal(18,0),
  userid decimal(18,0),
  EDATE datetime,
  SURGIONID decimal(18,0),
  IPDTYPE decimal(18,0),
  deptid decimal(18,0),
  roomid decimal(18,0),
  INSURANCEID decimal(18,0),
  REFEREDTYPEID decimal(18,0),
  OLDIPDNO varchar(20),
  AdvRegID decimal(18,0),
  discharged date,
  DISCHARGEFLAG varchar(1),
  IPDTIME varchar(10),
  cFyID decimal(10) Default 0,
  billno decimal(18,0),
  billdate date,
  billtime varchar(10),
  DISCHARGETIME varchar(10),
  dischargeNote varchar(500),
  IPDAmt decimal(18,2) DEFAULT 0,
  PAIDAMT decimal(18,2) DEFAULT 0,
  IPDBALAMT decimal(18,2) DEFAULT 0,
  BILLDISCAMT decimal(18,2) DEFAULT 0,
  VISITTYPEID decimal(18,0),
  billsrno varchar(20),
  IPDCANCELSTATUS int DEFAULT 0
);
CREATE TABLE ipddetail (
  IPDID decimal(18,0),
  IPDDATE date,
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userid decimal(18,0),
  edate datetime,
  SERVICEID decimal(18,0),
  quantity decimal(18,2) DEFAULT 0,
  Rate decimal(18,2) DEFAULT 0,
  AMOUNT decimal(18,2) DEFAULT 0,
  ORGIONALRATE decimal(18,2) DEFAULT 0,
  DISCPER decimal(18,2) DEFAULT 0,
  DISCAMT decimal(18,2) DEFAULT 0,
  NETAMT decimal(18,2) DEFAULT 0,
  CONSULTANTID decimal(18,0),
  CONSULTANTCUTPER decimal(18,2) DEFAULT 0,
  CONSULTANTCUTAMT decimal(18,2) DEFAULT 0,
  PACKAGEID decimal(18,0),
  LineNo decimal(18,0),
  AMTPAID decimal(18,2) DEFAULT 0,
  REPEATORDERTYPE varchar(1),
  PAYMENTID decimal(18,0),
  discremarks varchar(250),
  discrctno varchar(20)
);
CREATE TABLE ipdadvreg (
  ADVREGID decimal(18,0),
  ADVREGNO decimal(18,0),
  ADVREGDATE date,
  BOOKDATE date,
  PatientID decimal(18,0),
  REFDRID decimal(18,0),
  CONSULTANTID decimal(18,0),
  Branchid decimal(18,0),
  CompanyID decimal(18,0),
  userId decimal(18,0),
  EDATE datetime,
  SURGIONID decimal(18,0),
  deptid decimal(18,0),
  ADVREGSRNO varchar(20),
  ADVCANCEL int DEFAULT 0,
  IPDID decimal(18,0) DEFAULT 0,
  IPDTYPE decimal(18,0) DEFAULT 0
);
CREATE TABLE ipdroomdetail (
  IPDID decimal(18,0),
  IPDDATE date,
  branchid decimal(18,0),
  CompanyID decimal(18,0),
  userId decimal(18,0),
  EDATE datetime,
  SERVICEID decimal(18,0),
  QUANTITY decimal(18,2) DEFAULT 0,
  Rate decimal(18,2) DEFAULT 0,
  Amount decimal(18,2) DEFAULT 0,
  ORGIONALRATE decimal(18,2) DEFAULT 0,
  DISCPER decimal(18,2) DEFAULT 0,
  DISCAMT decimal(18,2) DEFAULT 0,
  NETAMT decimal(18,2) DEFAULT 0,
  CONSULTANTID decimal(18,0),
  SERVICETIME varchar(10),
  BEDID decimal(18,0)
);
CREATE TABLE ipdtype (
  IPDTYPEID decimal(18,0),
  IPDTYPE varchar(100),
  BRANCHID decimal(18,0)
);
CREATE TABLE hospitalunits (
  hunitId decimal(18,0),
  HunitName varchar(100),
  branchid decimal(18,0),
  edate datetime,
  userid decimal(18,0)
);
CREATE TABLE roomtypemaster (
  roomtypeid decimal(18,0),
  roomtype varchar(100),
  ServiceID decimal(18,0),
  HOSPITALUNITID decimal(18,0),
  branchid decimal(18,0),
  edate datetime,
  userid decimal(18,0),
  disporder int DEFAULT 0,
  NotInUse int DEFAULT 0
);
CREATE TABLE roommaster (
  RoomId decimal(18,0),
  ROOMNAME varchar(100),
  ROOMNO decimal(18,0),
  wingid decimal(18,0),
  roomtypeid decimal(18,0),
  NotInUse int DEFAULT 0,
  branchid decimal(18,0),
  CompanyID decimal(18,0),
  userid decimal(18,0),
  edate datetime,
  roomrate decimal(18,2) DEFAULT 0,
  ROOMCODE varchar(20)
);
-- As PosReports.CreateTableStatement creates it, with the LABID that AlterStatement adds.
CREATE TABLE opdlabheader (
  LABOPID decimal(18,0),
  LABNO decimal(18,0),
  LABDATE DateTime,
  OPDTIME varchar(10),
  PATIENTID decimal(18,0),
  AGEYRS decimal(18,0),
  PATIENTAGEMONTHS decimal(18,0),
  PATIENTAGEDAYS decimal(18,0),
  REFDRID decimal(18,0),
  PANELID decimal(18,0),
  DRINCHARGEID decimal(18,0),
  DEPTID decimal(18,0),
  INSURANCEID decimal(18,0),
  TOTALSERVICEAMT decimal(18,0),
  PAIDAMT decimal(18,0),
  LABBALANCE decimal(18,0),
  LABSRNO varchar(15),
  CARDNO varchar(15),
  OPDID decimal(18,0),
  OPDTYPEID decimal(18,0),
  TESTREMARKS varchar(250),
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userId decimal(18,0),
  EDATE DateTime,
  CFyID decimal(18,0),
  LABID decimal(10) Default 0
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE opdlabdetail (
  LABOPID decimal(18,0),
  LABHEADID decimal(18,0),
  QUANTITY decimal(18,0),
  Rate decimal(18,2),
  Amount decimal(18,0),
  ORGIONALRATE decimal(18,0),
  DISCPER decimal(18,0),
  DISCAMT decimal(18,0),
  NETAMT decimal(18,0),
  CONSULTANTID decimal(18,0),
  CONSULTANTCUTPER decimal(18,0),
  CONSULTANTCUTAMT decimal(18,0),
  ItemLineNo decimal(18,0),
  REPEATORDERTYPE decimal(18,0),
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userId decimal(18,0),
  EDATE DateTime,
  NORMALLOWERVALUE decimal(18,2),
  NORMALUPPERVALUE decimal(18,2),
  ACTUALVALUES decimal(18,2),
  UnitId decimal(18,0),
  NormalValues varchar(100),
  AMTPAID decimal(18,0),
  PaymentId decimal(18,0),
  PACKAGEID decimal(18,0)
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labipdheader (
  LABIPDID decimal(18,0),
  LABNO decimal(18,0),
  LABDATE DateTime,
  IPDTIME varchar(10),
  PATIENTID decimal(18,0),
  AGEYRS decimal(18,0),
  PATIENTAGEMONTHS decimal(18,0),
  PATIENTAGEDAYS decimal(18,0),
  REFDRID decimal(18,0),
  PANELID decimal(18,0),
  DRINCHARGEID decimal(18,0),
  DEPTID decimal(18,0),
  INSURANCEID decimal(18,0),
  TOTALSERVICEAMT decimal(18,0),
  PAIDAMT decimal(18,0),
  LABBALANCE decimal(18,0),
  LABSRNO varchar(15),
  CARDNO varchar(15),
  IPDID decimal(18,0),
  IPDTYPEID decimal(18,0),
  TESTREMARKS varchar(250),
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userId decimal(18,0),
  EDATE DateTime,
  CFyID decimal(18,0)
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labipddetail (
  LABIPDID decimal(18,0),
  LABHEADID decimal(18,0),
  QUANTITY decimal(18,0),
  Rate decimal(18,2),
  Amount decimal(18,0),
  ORGIONALRATE decimal(18,0),
  DISCPER decimal(18,0),
  DISCAMT decimal(18,0),
  NETAMT decimal(18,0),
  CONSULTANTID decimal(18,0),
  CONSULTANTCUTPER decimal(18,0),
  CONSULTANTCUTAMT decimal(18,0),
  ItemLineNo decimal(18,0),
  REPEATORDERTYPE decimal(18,0),
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  userId decimal(18,0),
  EDATE DateTime,
  NORMALLOWERVALUE decimal(18,2),
  NORMALUPPERVALUE decimal(18,2),
  ACTUALVALUES decimal(18,2),
  UnitId decimal(18,0),
  NormalValues varchar(100),
  AMTPAID decimal(18,0),
  PaymentId decimal(18,0),
  PACKAGEID decimal(18,0)
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labgroupmaster (
  LabGroupID decimal(11,0) DEFAULT NULL,
  LabGroupDesc varchar(100) DEFAULT NULL,
  Branchid decimal(10,0) DEFAULT NULL,
  companyid decimal(10,0) DEFAULT NULL,
  userid decimal(10,0) DEFAULT NULL,
  edate datetime DEFAULT NULL,
  notinuse int(11) DEFAULT '0',
  disporder decimal(10,0) DEFAULT 0
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labheads (
  LabHeadID decimal(10,0) NOT NULL,
  LabHeadName varchar(100) DEFAULT NULL,
  Branchid decimal(10,0) DEFAULT NULL,
  Companyid decimal(10,0) DEFAULT NULL,
  userid decimal(10,0) DEFAULT NULL,
  edate datetime DEFAULT NULL,
  notinuse int(11) DEFAULT '0',
  LabOPRate decimal(10,0) DEFAULT '0',
  LabIPDRate decimal(10,0) DEFAULT '0',
  LabGroupId decimal(10,0) DEFAULT '0',
  DISPORDER decimal(10,0) DEFAULT '0',
  SERVICEID decimal(10,0) DEFAULT '0',
  PRIMARY KEY(LabHeadID)
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labheadsnormalvalues (
  LabHeadId decimal(10,0) DEFAULT NULL,
  Sexid decimal(10,0) DEFAULT NULL,
  TESTNORMALVALUE varchar(100) DEFAULT '-',
  LOWERVALUE decimal(15,2) DEFAULT NULL,
  UPPERVALUE decimal(15,2) DEFAULT NULL,
  UNITID decimal(10,0) DEFAULT NULL,
  Branchid decimal(10,0) DEFAULT NULL,
  CompanyId decimal(10,0) DEFAULT NULL,
  UserID decimal(10,0) DEFAULT NULL,
  edate datetime DEFAULT NULL,
  notinuse int(11) DEFAULT '0',
  SEX varchar(1) default 'X',
  ResultType varchar(1) default 0
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labheadinterpretations (
  HeadId decimal(11,0) DEFAULT NULL,
  InterPretationDesc varchar(250) DEFAULT NULL,
  Branchid decimal(10,0) DEFAULT NULL,
  CompanyId decimal(10,0) DEFAULT NULL,
  UserId decimal(10,0) DEFAULT NULL,
  edate datetime DEFAULT NULL,
  notinuse int(11) DEFAULT '0'
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labheadprecautions (
  HeadId decimal(10,0) DEFAULT NULL,
  PRECAUTIONDesc varchar(250) DEFAULT NULL,
  Branchid decimal(10,0) DEFAULT NULL,
  CompanyId decimal(10,0) DEFAULT NULL,
  UserId decimal(10,0) DEFAULT NULL,
  edate datetime DEFAULT NULL,
  notinuse int(11) DEFAULT '0'
);
-- As PosReports.CreateTableStatement creates it.
CREATE TABLE labunitmaster (
  LABUNITID decimal(10,0) DEFAULT NULL,
  LABUNITNAME varchar(50) DEFAULT NULL,
  Branchid decimal(10,0) DEFAULT NULL,
  CompanyId decimal(10,0) DEFAULT NULL,
  UserID decimal(10,0) DEFAULT NULL,
  Edate datetime DEFAULT NULL,
  notinuse int(11) DEFAULT '0'
);
CREATE TABLE voucher (
  ACCOUNTID decimal(18,0),
  VOUCHERNO decimal(18,0),
  VoucherDate date,
  VoucherType varchar(1),
  VoucherCategory varchar(1),
  drcr varchar(1),
  Description varchar(250),
  Checkedby decimal(18,0),
  Passedby decimal(18,0),
  eDate datetime,
  UserId decimal(18,0),
  BRANCHID decimal(18,0),
  CompanyId decimal(18,0),
  CCId decimal(18,0),
  SubCCid decimal(18,0),
  ChqNo varchar(20),
  ChqAmt decimal(18,2) DEFAULT 0,
  WITHDRAWLBY decimal(18,2) DEFAULT 0,
  TDSID decimal(18,0),
  ISTDS varchar(1),
  AMTFORTDS decimal(18,2) DEFAULT 0,
  TDSAMOUNT decimal(18,2) DEFAULT 0,
  TDSSCAMT decimal(18,2) DEFAULT 0,
  TDSEDUCESSAMT decimal(18,2) DEFAULT 0,
  LINENO decimal(18,0),
  OPPOSITEACCOUNTID decimal(18,0),
  ADVANCEPENDINGFLAG varchar(1),
  ISIMPRESTRECEIPT varchar(1),
  voucheramount decimal(18,2) DEFAULT 0,
  IsSavingVoucher int DEFAULT 0
);
CREATE TABLE vouchertypemaster (
  VtypeID decimal(18,0),
  VtypeChar varchar(1),
  VCategory varchar(1),
  VType varchar(100),
  VEDITABLE varchar(1)
);
CREATE TABLE accountgroups (
  GroupId decimal(18,0),
  GroupName varchar(100),
  parentgroupid decimal(18,0),
  BRANCHID decimal(18,0)
);
CREATE TABLE accountheads (
  AccountId decimal(18,0),
  AccountHead varchar(100),
  GroupId decimal(18,0),
  BRANCHID decimal(18,0)
);
CREATE TABLE accountopbalance (
  accountid decimal(18,0),
  FYID decimal(18,0),
  yob decimal(18,2) DEFAULT 0,
  BRANCHID decimal(18,0)
);
CREATE TABLE partymaster (
  PartyId decimal(18,0),
  Name varchar(100),
  AccountId decimal(18,0),
  GroupId decimal(18,0),
  AcTypeId decimal(18,0),
  BRANCHID decimal(18,0)
);
CREATE TABLE supplier (
  PartyId decimal(18,0),
  accountid decimal(18,0),
  NAME varchar(100),
  MobileNo varchar(20),
  Address1 varchar(100),
  GroupId decimal(18,0),
  branchid decimal(18,0)
);
CREATE TABLE bankaccounttype (
  BankAcTypeID decimal(18,0),
  BankAcType varchar(100)
);
CREATE TABLE costcentermaster (
  CostCenterID decimal(18,0),
  CostCentre varchar(100),
  BRANCHID decimal(18,0)
);
CREATE TABLE subcostcentremaster (
  SUBCOSTCENTREID decimal(18,0),
  SUBCOSTCENTRE varchar(100),
  COSTCENTERID decimal(18,0),
  BRANCHID decimal(18,0)
);
CREATE TABLE itemsmaster (
  ITEMID decimal(18,0),
  ITEMNAME varchar(100),
  ITEMRATE decimal(18,2) DEFAULT 0,
  UNITID decimal(18,0),
  GROUPID decimal(18,0),
  ITEMCATEGORYID decimal(18,0),
  GSTID decimal(18,0),
  BRANCHID decimal(18,0),
  USERID decimal(18,0),
  EDATE datetime,
  BillOnMRP int DEFAULT 0,
  GSTInclusive int DEFAULT 0,
  InUnitID decimal(18,0),
  bomid decimal(18,0),
  ITEMSALTNAME varchar(100),
  ItemCode varchar(20)
);
CREATE TABLE itemgroupmaster (
  ItemGroupId decimal(18,0),
  ItemGroupDesc varchar(100),
  DISPLAYORDER int DEFAULT 0,
  ITEMCATEGORYID decimal(18,0),
  BRANCHID decimal(18,0),
  USERID decimal(18,0),
  EDATE datetime
);
CREATE TABLE itemcategorymaster (
  ITEMCATEGORYID decimal(18,0),
  ItemCategoryName varchar(100),
  DISPLAYORDER int DEFAULT 0,
  BRANCHID decimal(18,0),
  USERID decimal(18,0),
  EDATE datetime,
  sid decimal(18,0)
);
CREATE TABLE stage_master (
  sid decimal(18,0),
  Stage_Desc varchar(100)
);
CREATE TABLE unitmaster (
  unitid decimal(18,0),
  UnitName varchar(100),
  UNITQTY decimal(18,2) DEFAULT 0
);
CREATE TABLE levismaster (
  LEVISID decimal(18,0),
  levis varchar(100),
  TAXCHARGE decimal(18,2) DEFAULT 0,
  IsGST int DEFAULT 0,
  BRANCHID decimal(18,0)
);
CREATE TABLE productmaster (
  ProductID decimal(18,0),
  ProductName varchar(100),
  ProductCode varchar(20),
  BRANCHID decimal(18,0)
);
CREATE TABLE bomheader (
  BOMID decimal(18,0),
  BOMDATE date,
  PRODUCTID decimal(18,0),
  NOOFITEMS decimal(18,0),
  BOMCOST decimal(18,2) DEFAULT 0,
  BRANCHID decimal(18,0),
  CompanyID decimal(18,0),
  UserID decimal(18,0),
  Edate datetime
);
CREATE TABLE bomdetail (
  BOMID decimal(18,0),
  ITEMID decimal(18,0),
  ITEMQTY decimal(18,2) DEFAULT 0,
  ITEMRATE decimal(18,2) DEFAULT 0,
  ITEMCOST decimal(18,2) DEFAULT 0,
  BRANCHID decimal(18,0),
  CompanyID decimal(18,0),
  UserID decimal(18,0),
  Edate datetime,
  UNITID decimal(18,0)
);
CREATE TABLE stitemsinwardheader (
  InwardID decimal(18,0),
  InwardNo decimal(18,0),
  GrandTotal decimal(18,2) DEFAULT 0,
  InwardDate date,
  Billno varchar(50),
  Billdate date,
  InWardTime varchar(10),
  branchid decimal(18,0),
  COMPANYID decimal(18,0),
  userid decimal(18,0),
  edate datetime,
  PartyId decimal(18,0),
  CancelKOT int DEFAULT 0,
  CancelKOTRemarks varchar(250)
);
CREATE TABLE stitemsinwarddetail (
  InwardID decimal(18,0),
  ITEMID decimal(18,0),
  rate decimal(18,2) DEFAULT 0,
  Quantity decimal(18,2) DEFAULT 0,
  Amount decimal(18,2) DEFAULT 0,
  DiscPer decimal(18,2) DEFAULT 0,
  DiscAmt decimal(18,2) DEFAULT 0,
  BasicAmt decimal(18,2) DEFAULT 0,
  GSTID decimal(18,0),
  GSTPer decimal(18,2) DEFAULT 0,
  GSTAmt decimal(18,2) DEFAULT 0,
  IGSTPer decimal(18,2) DEFAULT 0,
  IGSTAmt decimal(18,2) DEFAULT 0,
  SGSTPer decimal(18,2) DEFAULT 0,
  SGSTAmt decimal(18,2) DEFAULT 0,
  CGSTPer decimal(18,2) DEFAULT 0,
  CGSTAmt decimal(18,2) DEFAULT 0,
  branchid decimal(18,0),
  COMPANYID decimal(18,0),
  userid decimal(18,0),
  edate datetime,
  NetAmt decimal(18,2) DEFAULT 0,
  BatchNo varchar(20),
  Expiry date,
  MRP decimal(18,2) DEFAULT 0
);
CREATE TABLE storeopeningstock (
  ITEMID decimal(18,0),
  OpeningStockQty decimal(18,2) DEFAULT 0,
  Branchid decimal(18,0)
);
CREATE TABLE strequisitionheader (
  reqid decimal(18,0),
  ReqNo decimal(18,0),
  ReqDate date,
  branchid decimal(18,0)
);
CREATE TABLE strequisitiondetail (
  reqid decimal(18,0),
  ITEMID decimal(18,0),
  QuantityIssued decimal(18,2) DEFAULT 0,
  branchid decimal(18,0)
);
CREATE TABLE billbook_master (
  id decimal(18,0),
  description varchar(250),
  CURRENTBILLNO decimal(18,0),
  StartBILLNO decimal(18,0),
  NotInUse int DEFAULT 0
);
CREATE TABLE saleheader (
  INVOICEID decimal(18,0),
  INVOICENO decimal(18,0),
  InvoiceDate date,
  InvoiceAmt decimal(18,2) DEFAULT 0,
  KOTID decimal(18,0),
  KotNo decimal(18,0),
  kotdate date,
  BillCollected int DEFAULT 0,
  CancelKOT int DEFAULT 0,
  CancelKOTRemarks varchar(250),
  rtableid decimal(18,0),
  KotAmt decimal(18,2) DEFAULT 0,
  Waiterid decimal(18,0),
  KOTTime varchar(10),
  PartyId decimal(18,0),
  RoomId decimal(18,0),
  Branchid decimal(18,0)
);
CREATE TABLE saledetail (
  InvoiceID decimal(18,0),
  KOTID decimal(18,0),
  qty decimal(18,2) DEFAULT 0,
  RATE decimal(18,2) DEFAULT 0,
  GSTID decimal(18,0),
  GSTPER decimal(18,2) DEFAULT 0,
  ITEMID decimal(18,0),
  ADDONAMT decimal(18,2) DEFAULT 0,
  ITEMNOTE varchar(100),
  branchid decimal(18,0)
);
CREATE TABLE tablemaster (
  rtableid decimal(18,0),
  Rtablename varchar(100),
  BRANCHID decimal(18,0)
);
CREATE TABLE waitermaster (
  Waiterid decimal(18,0),
  WaiterName varchar(100),
  BRANCHID decimal(18,0)
);

-- ---------------------------------------------------------------------------------------
-- First-run rows: one branch (id 1) and the lookups no form of the program maintains.

INSERT INTO branchmaster (Branchid, BranchName, BshortName, BranchCode, Address1, Address2, Address3, Phone1)
VALUES (1, 'City Hospital', 'City Hospital', 1, 'Main Road', '-', '-', '-');

INSERT INTO paymentmode (PYTMODEID, PYTTYPE, PYTMODETAG, BRANCHID) VALUES
  (1, 'Cash', 'C', 1), (2, 'Credit Card', 'CC', 1), (3, 'Debit Card', 'DC', 1), (4, 'PayTm', 'PT', 1), (5, 'Bank', 'B', 1);
-- 20000006 is the refund type frmOPDREFUND writes.
INSERT INTO paymenttypemaster (PYTTYPEID, PYTMODE, BRANCHID) VALUES (1, 'Receipt', 1), (20000006, 'Refund', 1);
INSERT INTO opdtype (OPDTYPEID, OPDTYPE, BRANCHID) VALUES (1, 'General', 1), (2, 'Emergency', 1);
INSERT INTO ipdtype (IPDTYPEID, IPDTYPE, BRANCHID) VALUES (1, 'General', 1), (2, 'Emergency', 1);
INSERT INTO opdprefixmaster (PrefixId, PrefixName, Branchid) VALUES
  (1, 'Mr.', 1), (2, 'Mrs.', 1), (3, 'Miss', 1), (4, 'Sh.', 1), (5, 'Smt.', 1), (6, 'Baby', 1);
INSERT INTO religionmaster (ReligionID, ReligionName, Branchid) VALUES
  (1, 'Hindu', 1), (2, 'Muslim', 1), (3, 'Sikh', 1), (4, 'Christian', 1), (5, 'Other', 1);
INSERT INTO statemaster (StateID, StateName) VALUES (1, 'Punjab'), (2, 'Delhi');
INSERT INTO districtmaster (DistrictID, Name, STATEID) VALUES (1, 'Ludhiana', 1), (2, 'New Delhi', 2);
INSERT INTO insurancemaster (INSURANCEID, INSURANCECOMPNAME, BRANCHID) VALUES (1, 'None', 1);
INSERT INTO referedtypemaster (REFERTYPEID, REFERTYPE) VALUES (1, 'Self'), (2, 'Doctor');
INSERT INTO panelmaster (PANELID, PANELNAME, NotInuse, BRANCHID) VALUES (1, 'General', 0, 1);
INSERT INTO departmentmaster (deptid, deptname, DISPORDER, IPDDETAIL, OPDDETAILS, NotInUse, branchid) VALUES
  (1, 'General', 1, 'Y', 'Y', 0, 1), (2, 'Laboratory', 2, 'Y', 'Y', 0, 1);
INSERT INTO consultantmaster (ConsultantID, prefix, consultantName, deptid, EmpUserId, NOTINUSE, DispOrder, BRANCHID)
VALUES (1, 'Dr.', 'Duty Doctor', 1, 1, 0, 1, 1);
INSERT INTO sexmaster VALUES (1, 'Male', 1, 1, 1, NULL, 0), (2, 'FeMale', 1, 1, 1, NULL, 0);
-- Stores: item stages, units and GST rates (frmItemCategoryAdd, frmItemsMaster; GST searches want IsGST=1 in the branch).
INSERT INTO stage_master (sid, Stage_Desc) VALUES (1, 'Raw Material'), (2, 'Semi Finished'), (3, 'Finished Goods');
INSERT INTO unitmaster (unitid, UnitName) VALUES (1, 'Nos'), (2, 'Strip'), (3, 'Bottle'), (4, 'Box');
INSERT INTO levismaster (LEVISID, levis, TAXCHARGE, IsGST, BRANCHID) VALUES
  (1, 'GST 0%', 0, 1, 1), (2, 'GST 5%', 5, 1, 1), (3, 'GST 12%', 12, 1, 1), (4, 'GST 18%', 18, 1, 1);

INSERT INTO ipddefaultvalues (BRANCHID, PAYMENTMODEID, PAYMENTTYPEID, REFUNDID, CREDITNOTEID, PANELID,
  IPDTYPEID, VISITTYPEID, INSURANCEID, REFEREDTYPEID, RELIGIONID, DRID, DEPTID, IPDADVTYPEID,
  MANUALIPDNO, STOREITPID, STORERFSID, STORERFPID, PREVSERVICEID, STOREITSID, LABDEPTID,
  DISCHARGESTATUSID, REVISITID, RegLablePrint, ImgFolderPath, LogoPath, LogoPath1, WaterMarkPath,
  dbBackUpPath, DStateID, DDistrictID)
VALUES (1, 1, 1, 20000006, 0, 1,
  1, 1, 1, 1, 1, 1, 1, 1,
  0, 0, 0, 0, 0, 0, 2,
  0, 2, 0, 'Imgs/', 'Imgs/logo.png', 'Imgs/logo1.png', 'Imgs/watermark.png',
  '/usr/bin/mysqldump', 1, 1);

-- Counters for objFun.GetNextId: exactly one row.
INSERT INTO idcontrol (KeyIdValue, EmpID, bkpID) VALUES (0, 0, 0);
-- Voucher numbering (FAModule.GenerateVoucherno): Y = running numbers per type, one row.
INSERT INTO control (VOUCHERNOSELECTION, JournalVoucherNo, CashVoucherNo, BankVoucherNo, BRANCHID) VALUES ('Y', 0, 0, 0, 1);

INSERT INTO userrole (id, description) VALUES (1, 'Registration'), (2, 'Doctor'), (3, 'Billing');
INSERT INTO usermaster (userid, username, empname, EmpID, UserRoleID, suspended) VALUES (1, 'admin', 'Administrator', 1, 3, 0);

-- Voucher types: FindVoucherTypeID looks up (J,V) (J,T) (B,R) (B,P); frmVoucherList lists VEDITABLE='Y' by VTYPEID.
INSERT INTO vouchertypemaster (VtypeID, VtypeChar, VCategory, VType, VEDITABLE) VALUES
  (1, 'J', 'V', 'Journal Voucher', 'Y'), (2, 'C', 'R', 'Cash Receipt', 'Y'), (3, 'C', 'P', 'Cash Payment', 'Y'),
  (4, 'B', 'R', 'Bank Receipt', 'Y'), (5, 'B', 'P', 'Bank Payment', 'Y'), (6, 'J', 'T', 'Contra Voucher', 'Y'),
  (10, 'J', 'F', 'Fees Journal', 'Y');
INSERT INTO accountgroups (GroupId, GroupName, parentgroupid, BRANCHID) VALUES
  (1, 'Cash-in-Hand', 0, 1), (2, 'Bank Accounts', 0, 1), (3, 'Sundry Debtors', 0, 1), (4, 'Sundry Creditors', 0, 1),
  (5, 'Purchase Accounts', 0, 1), (6, 'Sales Accounts', 0, 1), (7, 'Income', 0, 1), (8, 'Expenses', 0, 1),
  (9, 'TDS Payable', 0, 1);
INSERT INTO accountheads (AccountId, AccountHead, GroupId, BRANCHID) VALUES (1, 'Cash', 1, 1), (2, 'Bank', 2, 1);
INSERT INTO favouchersetting (BRANCHID, COMPANYID, UserID, CashAccountId, BankGPID, debitorGpID, CreditorGpID,
  PurchaseGpID, SaleGpID, IncomeGroupId, ExpenseGroupID, TDSGroupId, VoucherNumbering)
VALUES (1, 1, 1, 1, 2, 3, 4, 5, 6, 7, 8, 9, 'Y');
