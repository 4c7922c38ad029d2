-- Tables and columns that the program reads and writes, with the keys its saves need.
-- Settings, users, enumerations
CREATE TABLE _AllTables (TableID int NOT NULL, TableEnName nvarchar(50) NOT NULL, TableCaption nvarchar(50) NOT NULL, TableIndentPre nvarchar(10),
 TableCurrentDate datetime NOT NULL DEFAULT getdate(), TableCurrentNumber int NOT NULL DEFAULT 0, TableGoodsTableName nvarchar(50), TableGoodsPriceField nvarchar(50),
 TableSelfCheck bit NOT NULL DEFAULT 0, TableCheckUser nvarchar(50), TableNeedCheck bit NOT NULL DEFAULT 0, TableIdtKind nvarchar(20) NOT NULL,
 CONSTRAINT PK__AllTables PRIMARY KEY (TableID))
GO
CREATE TABLE _sysShezhi (xtID int NOT NULL, xtItem nvarchar(100), xtValueStr nvarchar(100), xtValueNum float, xtValueBool bit, xtMemo nvarchar(255),
 CONSTRAINT PK__sysShezhi PRIMARY KEY (xtID))
GO
CREATE TABLE _AllUsers (MyUserName nvarchar(50) NOT NULL, MyPassWord nvarchar(50), MyUserRole nvarchar(50), Tag1 int NOT NULL DEFAULT 0,
 P01 bit NOT NULL DEFAULT 0, P11 bit NOT NULL DEFAULT 0, P12 bit NOT NULL DEFAULT 0, P13 bit NOT NULL DEFAULT 0, P14 bit NOT NULL DEFAULT 0, P15 bit NOT NULL DEFAULT 0, P16 bit NOT NULL DEFAULT 0, P17 bit NOT NULL DEFAULT 0,
 P18 bit NOT NULL DEFAULT 0, P19 bit NOT NULL DEFAULT 0, P21 bit NOT NULL DEFAULT 0, P22 bit NOT NULL DEFAULT 0, P31 bit NOT NULL DEFAULT 0, P32 bit NOT NULL DEFAULT 0, P33 bit NOT NULL DEFAULT 0, P34 bit NOT NULL DEFAULT 0,
 P35 bit NOT NULL DEFAULT 0, P36 bit NOT NULL DEFAULT 0, P37 bit NOT NULL DEFAULT 0, P311 bit NOT NULL DEFAULT 0, P312 bit NOT NULL DEFAULT 0, P313 bit NOT NULL DEFAULT 0, P41 bit NOT NULL DEFAULT 0, P42 bit NOT NULL DEFAULT 0,
 P43 bit NOT NULL DEFAULT 0, P44 bit NOT NULL DEFAULT 0, P45 bit NOT NULL DEFAULT 0, P46 bit NOT NULL DEFAULT 0, P47 bit NOT NULL DEFAULT 0, P48 bit NOT NULL DEFAULT 0, P49 bit NOT NULL DEFAULT 0, P51 bit NOT NULL DEFAULT 0,
 P52 bit NOT NULL DEFAULT 0, P53 bit NOT NULL DEFAULT 0, P54 bit NOT NULL DEFAULT 0, P55 bit NOT NULL DEFAULT 0, P56 bit NOT NULL DEFAULT 0, P57 bit NOT NULL DEFAULT 0, P58 bit NOT NULL DEFAULT 0, P59 bit NOT NULL DEFAULT 0,
 P510 bit NOT NULL DEFAULT 0, P511 bit NOT NULL DEFAULT 0, P512 bit NOT NULL DEFAULT 0, P513 bit NOT NULL DEFAULT 0, P514 bit NOT NULL DEFAULT 0, P515 bit NOT NULL DEFAULT 0, P516 bit NOT NULL DEFAULT 0, P517 bit NOT NULL DEFAULT 0,
 P518 bit NOT NULL DEFAULT 0, P519 bit NOT NULL DEFAULT 0, P61 bit NOT NULL DEFAULT 0, P62 bit NOT NULL DEFAULT 0, P63 bit NOT NULL DEFAULT 0, P64 bit NOT NULL DEFAULT 0, P65 bit NOT NULL DEFAULT 0, P66 bit NOT NULL DEFAULT 0,
 P67 bit NOT NULL DEFAULT 0, P68 bit NOT NULL DEFAULT 0, P69 bit NOT NULL DEFAULT 0, P610 bit NOT NULL DEFAULT 0, P611 bit NOT NULL DEFAULT 0, P612 bit NOT NULL DEFAULT 0, P613 bit NOT NULL DEFAULT 0, P71 bit NOT NULL DEFAULT 0,
 P72 bit NOT NULL DEFAULT 0, P73 bit NOT NULL DEFAULT 0, P74 bit NOT NULL DEFAULT 0, P75 bit NOT NULL DEFAULT 0, P76 bit NOT NULL DEFAULT 0, P81 bit NOT NULL DEFAULT 0, P82 bit NOT NULL DEFAULT 0, P83 bit NOT NULL DEFAULT 0,
 P84 bit NOT NULL DEFAULT 0, P85 bit NOT NULL DEFAULT 0, P86 bit NOT NULL DEFAULT 0, P87 bit NOT NULL DEFAULT 0, P88 bit NOT NULL DEFAULT 0, P90 bit NOT NULL DEFAULT 0, P91 bit NOT NULL DEFAULT 0, P92 bit NOT NULL DEFAULT 0,
 CONSTRAINT PK__AllUsers PRIMARY KEY (MyUserName))
GO
CREATE TABLE _EnumClass (EnumId int NOT NULL, EnumName nvarchar(50) NOT NULL, EnumItem nvarchar(64), EnumItemA1 nvarchar(50), EnumItemA2 nvarchar(100),
 FixName bit NOT NULL DEFAULT 0, Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK__EnumClass PRIMARY KEY (EnumId))
GO
CREATE TABLE _NoteRec (fNo nvarchar(50), fName nvarchar(50), fTime datetime, fczxz nvarchar(20), fList nvarchar(100))
GO
-- Archives
CREATE TABLE Arc_Client_Sale (ClientName nvarchar(100) NOT NULL, ClientLx nvarchar(50), SalesPerson nvarchar(50), ClientLxr nvarchar(50), ClientPhone nvarchar(50),
 ClientAddress nvarchar(255), ClientCredit float, InitDebt float, IsUsed bit NOT NULL DEFAULT 1, CONSTRAINT PK_Arc_Client_Sale PRIMARY KEY (ClientName))
GO
CREATE TABLE Arc_Client_Buy (ClientName nvarchar(100) NOT NULL, ClientLxr nvarchar(50), ClientPhone nvarchar(50), ClientFax nvarchar(50), InitDebt float,
 IsUsed bit NOT NULL DEFAULT 1, CONSTRAINT PK_Arc_Client_Buy PRIMARY KEY (ClientName))
GO
CREATE TABLE Arc_Client_Other (ClientName nvarchar(100) NOT NULL, ClientLxr nvarchar(50), ClientPhone nvarchar(50), InitDebt float,
 IsUsed bit NOT NULL DEFAULT 1, CONSTRAINT PK_Arc_Client_Other PRIMARY KEY (ClientName))
GO
CREATE TABLE Arc_CliChild (ClientName nvarchar(100), ShopName nvarchar(100) NOT NULL, CONSTRAINT PK_Arc_CliChild PRIMARY KEY (ShopName))
GO
CREATE TABLE Arc_Employee_All (NameID int, EmployeName nvarchar(50) NOT NULL, DepTopID nvarchar(50), IsUsed bit NOT NULL DEFAULT 1,
 CONSTRAINT PK_Arc_Employee_All PRIMARY KEY (EmployeName))
GO
CREATE TABLE Arc_MachineTop (MachineTopID nvarchar(50), MachineName nvarchar(100) NOT NULL, MachineHeight float, CONSTRAINT PK_Arc_MachineTop PRIMARY KEY (MachineName))
GO
CREATE TABLE Arc_Machine (MachineTopID nvarchar(50), MachineName nvarchar(100), BaoyangItem nvarchar(100) NOT NULL, MachineAddress nvarchar(100), MachineJyPerson nvarchar(50),
 BaoyangNeirong nvarchar(255), BaoyangGongju nvarchar(100), BaoyangShoufa nvarchar(255), BaoyangBiaozhun nvarchar(255), BaoyangZhouqi int, BaoyangJifen float,
 CONSTRAINT PK_Arc_Machine PRIMARY KEY (BaoyangItem))
GO
CREATE TABLE GoodsKind_Buy (GoodsTopID nvarchar(50), GoodsSysID nvarchar(50) NOT NULL, CONSTRAINT PK_GoodsKind_Buy PRIMARY KEY (GoodsSysID))
GO
-- GoodsRefTime stays last: frmGoodsArcSet1 gives every column but the last a default. Its edit boxes follow the column
-- order, and GoodsName, built when its box is entered, comes after the brand, size and weight it is built from
CREATE TABLE GoodsArc_Buy (GoodsTopID nvarchar(50), GoodsSysID nvarchar(50), GoodsCountry nvarchar(50), GoodsVersion int, GoodsSize int,
 GoodsSizeX float, GoodsSizeY float, GoodsWeight float, GoodsName nvarchar(100) NOT NULL, GoodsMetering nvarchar(20), GoodsPriceD float, GoodsPriceZ float, GoodsPrice float NOT NULL DEFAULT 0, GoodsPriceEx float,
 GoodsInitAmount float NOT NULL DEFAULT 0, GoodsInitPrice float, GoodsInAmount float, GoodsOutAmount float, GoodsCurAmount float, GoodsCurSum float,
 IsBJUsed bit NOT NULL DEFAULT 0, GoodsRefTime datetime, CONSTRAINT PK_GoodsArc_Buy PRIMARY KEY (GoodsName))
GO
-- Price settings: Sys_RecordNo first and Tag1 last (frmProcessArcSet, frmYjVerSet, frmZhuangDingSet)
CREATE TABLE zzhiduSet (Sys_RecordNo int NOT NULL, zhiduKind nvarchar(20), zhiduName nvarchar(20), zhiduX float, zhiduY float, zhiduE bit NOT NULL DEFAULT 1,
 Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_zzhiduSet PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE YinQian_Kind (ProcessNo nvarchar(20), ProcessKind nvarchar(50) NOT NULL, ProcessPriceMode int NOT NULL DEFAULT 0, ProcessMetering nvarchar(20),
 ProcessMemo1 nvarchar(100), Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_YinQian_Kind PRIMARY KEY (ProcessKind))
GO
CREATE TABLE YinShua_Kind (ProcessNo nvarchar(20), ProcessKind nvarchar(50) NOT NULL, ProcessPriceMode int NOT NULL DEFAULT 0, ProcessMetering nvarchar(20),
 ProcessMemo1 nvarchar(100), Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_YinShua_Kind PRIMARY KEY (ProcessKind))
GO
CREATE TABLE YinHou_Kind (ProcessNo nvarchar(20), ProcessKind nvarchar(50) NOT NULL, ProcessPriceMode int NOT NULL DEFAULT 0, ProcessMetering nvarchar(20),
 ProcessMemo1 nvarchar(100), Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_YinHou_Kind PRIMARY KEY (ProcessKind))
GO
CREATE TABLE YinQian_Process (Sys_RecordNo int NOT NULL, ProcessNo nvarchar(20), ProcessKind nvarchar(50), ProcessName nvarchar(100), ProcessPriceMode int NOT NULL DEFAULT 0,
 ProcessPrice1 float, ProcessPrice2 float, ProcessPrice3 float, ProcessPrice4 float, ProcessPrice6 float, ProcessPrice8 float, ProcessPrice16 float, ProcessPrice32 float,
 ProcessZDSF float, ProcessMetering nvarchar(20), ProcessMemo1 nvarchar(100), Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_YinQian_Process PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE YinShua_Process (Sys_RecordNo int NOT NULL, ProcessNo nvarchar(20), ProcessKind nvarchar(50), ProcessName nvarchar(100), ProcessFangFix float, ProcessFangPer float,
 ProcessBaseShu1 float, ProcessBaseFei1 float, ProcessBaseShu2 float, ProcessBaseFei2 float, ProcessBaseShu3 float, ProcessBaseFei3 float, ProcessBaseShu4 float,
 ProcessBaseFei4 float, ProcessBaseShu5 float, ProcessBaseFei5 float, ProcessPrice float, ProcessPS float, ProcessMetering nvarchar(20), Tag1 int NOT NULL DEFAULT 0,
 CONSTRAINT PK_YinShua_Process PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE YinHou_Process (Sys_RecordNo int NOT NULL, ProcessNo nvarchar(20), ProcessKind nvarchar(50), ProcessName nvarchar(100), ProcessPriceMode int NOT NULL DEFAULT 0,
 ProcessPrice1 float, ProcessPrice2 float, ProcessPrice3 float, ProcessPrice4 float, ProcessPrice6 float, ProcessPrice8 float, ProcessPrice16 float, ProcessPrice32 float,
 ProcessZDSF float, ProcessMetering nvarchar(20), ProcessMemo1 nvarchar(100), VerApply nvarchar(255), Tag1 int NOT NULL DEFAULT 0,
 CONSTRAINT PK_YinHou_Process PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE ZhuangDing_Process (ProcessNo nvarchar(20), ProcessKind nvarchar(50) NOT NULL, ProcessPrice1 float, ProcessPrice2 float, ProcessPrice3 float, ProcessPrice4 float,
 ProcessPrice6 float, ProcessPrice8 float, ProcessPrice16 float, ProcessPrice32 float, ProcessMBZD float, ProcessZDSF float, VerApply nvarchar(255),
 Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_ZhuangDing_Process PRIMARY KEY (ProcessKind))
GO
CREATE TABLE YinJian_Version (NameID int, YinJianVerName nvarchar(50) NOT NULL, YinJianSizeX float, YinJianSizeY float, ZhiDuVersion int, YinJianVersion int,
 YinZhangVersion int, VerApply nvarchar(255), Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_YinJian_Version PRIMARY KEY (YinJianVerName))
GO
-- Documents edited in frmTypeINx: header keyed by SelfNumber, detail rows by Sys_RecordNo.
-- Names used unqualified in joins stay on one side: ClientName, BillDate, OutReason on headers; GoodsName, GoodsMetering, GoodsCountry on details.
CREATE TABLE Idt_BuyForm (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), IndentNumber nvarchar(30), ClientName nvarchar(100), ClientLxr nvarchar(50), ClientPhone nvarchar(50), ClientFax nvarchar(50),
 GoodsTotalSum float, IdtGdsIn bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Idt_BuyForm PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_BuyForm_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsPrice float, GoodsAmount float, GoodsTransSum float, GoodsSum float, CONSTRAINT PK_Idt_BuyForm_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_GoodsIn (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), IndentNumber nvarchar(30), ClientName nvarchar(100), GoodsTotalSum float, idtJZFinish bit NOT NULL DEFAULT 0, IsSelect bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Idt_GoodsIn PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_GoodsIn_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsPrice float, GoodsDiscount float, GoodsAmount float, GoodsTransSum float, GoodsSum float, CONSTRAINT PK_Idt_GoodsIn_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_GoodsInOut (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), ClientName nvarchar(100), GoodsTotalSum float,
 CONSTRAINT PK_Idt_GoodsInOut PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_GoodsInOut_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsPrice float, GoodsAmount float, GoodsSum float, CONSTRAINT PK_Idt_GoodsInOut_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_GoodsLose (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), GoodsTotalSum float,
 CONSTRAINT PK_Idt_GoodsLose PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_GoodsLose_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsPrice float, GoodsAmount float, GoodsSum float, CONSTRAINT PK_Idt_GoodsLose_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_GoodsOut (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), IndentNumber nvarchar(30), OutReason nvarchar(50), GoodsTotalSum float,
 CONSTRAINT PK_Idt_GoodsOut PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_GoodsOut_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsPrice float, GoodsAmount float, GoodsSum float, CONSTRAINT PK_Idt_GoodsOut_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_SelfGoodsIn (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512),
 CONSTRAINT PK_Idt_SelfGoodsIn PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_SelfGoodsIn_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), IndentNumber nvarchar(30), ClientName nvarchar(100), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsPrice float, GoodsAmount float, GoodsSum float, CONSTRAINT PK_Idt_SelfGoodsIn_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_PdtQuality (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), GoodsTotalSum float,
 CONSTRAINT PK_Idt_PdtQuality PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_PdtQuality_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), IndentNumber nvarchar(30), ClientName nvarchar(100), GoodsName nvarchar(100),
 GoodsAmount float, GoodsMetering nvarchar(32), CheckMemo nvarchar(255), FakuanSum float, CONSTRAINT PK_Idt_PdtQuality_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_ProductIn (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), ClientName nvarchar(100), SalesPerson nvarchar(50), ShopName nvarchar(100), GoodsTotalSum float,
 CONSTRAINT PK_Idt_ProductIn PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_ProductIn_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), IndentNumber nvarchar(30), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsCountry nvarchar(50), GoodsVersion nvarchar(50), GoodsPrice float, GoodsAmount float, GoodsSum float, CONSTRAINT PK_Idt_ProductIn_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_ProductOut (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), ClientName nvarchar(100), SalesPerson nvarchar(50), ShopName nvarchar(100), ClientAddress nvarchar(255), ClientPhone nvarchar(50),
 GoodsTotalSum float, idtJZFinish bit NOT NULL DEFAULT 0, IsSelect bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Idt_ProductOut PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_ProductOut_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), IndentNumber nvarchar(30), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsCountry nvarchar(50), GoodsVersion nvarchar(50), GoodsPrice float, GoodsAmount float, GoodsDiscount float, GoodsSum float, CONSTRAINT PK_Idt_ProductOut_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_Sheji (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), IndentNumber nvarchar(30),
 CONSTRAINT PK_Idt_Sheji PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_Sheji_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitName nvarchar(50), UnitItem nvarchar(100), UnitAmount float, UnitMetering nvarchar(20),
 UnitPrice float, UnitSum float, UnitBeizhu nvarchar(255), CONSTRAINT PK_Idt_Sheji_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_Wjg_Ys (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), IndentNumber nvarchar(30), ClientName nvarchar(100), ClientLxr nvarchar(50), ClientPhone nvarchar(50), GoodsTotalSum float,
 CONSTRAINT PK_Idt_Wjg_Ys PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_Wjg_Ys_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitName nvarchar(50), UnitPaperName nvarchar(100), UnitPaperTotal float,
 UnitYinSe nvarchar(20), UnitYsFangshi nvarchar(50), UnitPaperSum float, UnitYsSum float, UnitSum float, CONSTRAINT PK_Idt_Wjg_Ys_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_Wjg_Yh (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), IndentNumber nvarchar(30), ClientName nvarchar(100), ClientLxr nvarchar(50), ClientPhone nvarchar(50), GoodsTotalSum float,
 CONSTRAINT PK_Idt_Wjg_Yh PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_Wjg_Yh_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitName nvarchar(50), UnitItem nvarchar(100), UnitMetering nvarchar(20),
 UnitPrice float, UnitAmount float, UnitBeizhu nvarchar(255), UnitSum float, CONSTRAINT PK_Idt_Wjg_Yh_Dtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_YqPutOut (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512), IndentNumber nvarchar(30), ClientName nvarchar(100), GoodsTotalSum float,
 CONSTRAINT PK_Idt_YqPutOut PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_YqPutOut_Dtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitName nvarchar(50), UnitItem nvarchar(100), UnitMetering nvarchar(20),
 UnitPrice float, UnitAmount float, UnitBeizhu nvarchar(255), UnitSum float, CONSTRAINT PK_Idt_YqPutOut_Dtl PRIMARY KEY (Sys_RecordNo))
GO
-- Daily piece work, one record per worker, order and process (frmDayWage writes it; frmQueryForm and frmReport read it)
CREATE TABLE DayReport_Wage (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512),
 EmployeName nvarchar(50), IndentNumber nvarchar(30), GoodsName nvarchar(100), ProcessName nvarchar(100), MachineName nvarchar(100), WorkAmount float, WorkPrice float,
 WorkSum float, CONSTRAINT PK_DayReport_Wage PRIMARY KEY (SelfNumber))
GO
-- Stocktake (frmReStock): one row per material counted, book and counted amounts; the rows of one count share its number
CREATE TABLE GoodsPanDian_Buy (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), idtMemo1 nvarchar(512),
 Sys_RecordNo int NOT NULL, GoodsTopID nvarchar(50), GoodsSysID nvarchar(50), GoodsName nvarchar(100), GoodsMetering nvarchar(20), GoodsPrice float,
 GoodsKcAmount float, GoodsPdAmount float, GoodsYkAmount float, GoodsYkSum float, CONSTRAINT PK_GoodsPanDian_Buy PRIMARY KEY (Sys_RecordNo))
GO
-- Quotes (the quote windows save them) and sales/work orders (frmTypeINHt, frmTypeINPro, Module10)
CREATE TABLE Idt_SaleCalc (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50), SalesPerson nvarchar(50),
 ClientName nvarchar(100), GoodsName nvarchar(100), GoodsVersion nvarchar(50), GoodsCountry nvarchar(50), GoodsAmount float, GoodsMetering nvarchar(32), GoodsPrice float,
 GoodsSum float, GoodsComDate nvarchar(32), GoodsPakMethod nvarchar(50), GoodsTransMethod nvarchar(50), TicketMethod nvarchar(50), ZhuangDingFs nvarchar(50),
 UsePaperLx int, Tag1 int NOT NULL DEFAULT 0, CONSTRAINT PK_Idt_SaleCalc PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_SaleCalc_PaperDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitName nvarchar(50), GoodsTopID nvarchar(50), UnitPaperName nvarchar(100),
 UnitIniSize int, UnitPaperSizeX float, UnitPaperSizeY float, UnitPaperWeight float, UnitPaperPriceD float, UnitPaperPrice float, UnitVersion float, UnitPshu int,
 UnitYZVersion int, UnitPaperAmount float, UnitPaperFang float, UnitPaperTotal float, UnitPaperDaTotal float, UnitPaperZL bit NOT NULL DEFAULT 0, UnitPaperSum float,
 UnitYinshu int, UnitYinSe nvarchar(20), UnitZhuanSe nvarchar(20), UnitYsFangshi nvarchar(50), UnitYSZdsf float, UnitPSTaoShu float, UnitPSbanShu float,
 UnitBeizhu nvarchar(255), UnitMetering nvarchar(20), UnitSum float, CONSTRAINT PK_Idt_SaleCalc_PaperDtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_SaleCalc_YqDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitName nvarchar(50), UnitItem nvarchar(100), UnitYZVersion int, UnitAmount float,
 UnitPrice float, UnitSum float, UnitZdsf float, UnitBeizhu nvarchar(255), UnitMetering nvarchar(20), CONSTRAINT PK_Idt_SaleCalc_YqDtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_SaleCalc_YhDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitName nvarchar(50), UnitItem nvarchar(100), UnitYZVersion int, UnitAmount float,
 UnitPrice float, UnitSum float, UnitZdsf float, UnitBeizhu nvarchar(255), UnitMetering nvarchar(20), CONSTRAINT PK_Idt_SaleCalc_YhDtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_SaleCalc_OtherDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitItem nvarchar(100), UnitBeizhu nvarchar(255), UnitSum float,
 CONSTRAINT PK_Idt_SaleCalc_OtherDtl PRIMARY KEY (Sys_RecordNo))
GO
-- frmTypeINHt retries a save with the next number when the error names PK_Idt_SaleIndent
CREATE TABLE Idt_SaleIndent (SelfNumber nvarchar(30) NOT NULL, CalcNumber nvarchar(30), BillDate datetime NOT NULL DEFAULT getdate(), WritePerson nvarchar(50),
 WriteGDPerson nvarchar(50), CheckPerson nvarchar(50), IdtChkTime datetime, SalesPerson nvarchar(50), ClientName nvarchar(100), ClientLxr nvarchar(50), ClientPhone nvarchar(50),
 GoodsName nvarchar(100), GoodsSysID nvarchar(50), GoodsVersion nvarchar(50), GoodsCountry nvarchar(50), GoodsAmount float, GoodsMetering nvarchar(32), GoodsPrice float,
 GoodsSum float, GoodsComDate nvarchar(32), GoodsPakMethod nvarchar(50), GoodsTransMethod nvarchar(50), GoodsFkYaoqiu nvarchar(50), GoodsYaoqiu nvarchar(255),
 GoodsHetongId nvarchar(32), GoodsMemo1 nvarchar(512), GoodsMemoYs nvarchar(512), GoodsMemoDd nvarchar(512), UsePaperLx int, GoodsPaperSum float, GoodsYqSum float,
 GoodsYsSum float, GoodsYhSum float, GoodsBanSum float, GoodsSaleSum float, GoodsTransSum float, GoodsTaxSum float, GoodsOtherSum float, GoodsInAmount float,
 GoodsOutAmount float, IdtChecked bit NOT NULL DEFAULT 0, IdtIsJiaJi bit NOT NULL DEFAULT 0, IdtIsJIaYin bit NOT NULL DEFAULT 0, IdtNeedHeBan bit NOT NULL DEFAULT 0,
 IdtAllFw bit NOT NULL DEFAULT 0, IdtKdEnd bit NOT NULL DEFAULT 0, IdtKcgdEnd bit NOT NULL DEFAULT 0, IdtLlEnd bit NOT NULL DEFAULT 0, IdtFwKd bit NOT NULL DEFAULT 0,
 IdtKdsjEnd bit NOT NULL DEFAULT 0, IdtKscEnd bit NOT NULL DEFAULT 0, IdtJiaoHuoEnd bit NOT NULL DEFAULT 0, idtJZFinish bit NOT NULL DEFAULT 0,
 IsSelect bit NOT NULL DEFAULT 0, IdtJdMark nvarchar(50), IdtJdPerson nvarchar(50), IdtJdTime datetime, CONSTRAINT PK_Idt_SaleIndent PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Idt_SaleIndent_PaperDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), IsSelect bit NOT NULL DEFAULT 0, UnitBillDate datetime, UnitName nvarchar(50),
 GoodsTopID nvarchar(50), UnitPaperName nvarchar(100), UnitIniSize int, UnitPaperSizeX float, UnitPaperSizeY float, UnitPaperWeight float, UnitPaperPriceD float,
 UnitPaperPrice float, UnitVersion float, UnitPshu int, UnitYZVersion int, UnitPaperAmount float, UnitPaperFang float, UnitPaperTotal float, UnitPaperDaTotal float,
 UnitPaperDaZhang float, UnitPaperZL bit NOT NULL DEFAULT 0, UnitPaperWjg bit NOT NULL DEFAULT 0, UnitPaperSum float, UnitJiTai nvarchar(100), UnitYinshu int,
 UnitYinSe nvarchar(20), UnitZhuanSe nvarchar(20), UnitYsFangshi nvarchar(50), UnitYSZdsf float, UnitPSTaoShu float, UnitPSbanShu float, UnitBeizhu nvarchar(255),
 UnitMetering nvarchar(20), UnitSum float, CONSTRAINT PK_Idt_SaleIndent_PaperDtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_SaleIndent_YqDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), IsSelect bit NOT NULL DEFAULT 0, UnitName nvarchar(50), UnitItem nvarchar(100),
 UnitPsName nvarchar(100), UnitWjg bit NOT NULL DEFAULT 0, UnitYZVersion int, UnitAmount float, UnitPrice float, UnitSum float, UnitBeizhu nvarchar(255),
 UnitMetering nvarchar(20), CONSTRAINT PK_Idt_SaleIndent_YqDtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_SaleIndent_YhDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), IsSelect bit NOT NULL DEFAULT 0, UnitBillDate datetime, UnitName nvarchar(50),
 UnitItem nvarchar(100), UnitYZVersion int, UnitAmount float, UnitPrice float, UnitSum float, UnitBeizhu nvarchar(255), UnitMetering nvarchar(20),
 CONSTRAINT PK_Idt_SaleIndent_YhDtl PRIMARY KEY (Sys_RecordNo))
GO
CREATE TABLE Idt_SaleIndent_OtherDtl (Sys_RecordNo int NOT NULL, SelfNumber nvarchar(30), UnitItem nvarchar(100), UnitBeizhu nvarchar(255), UnitSum float,
 CONSTRAINT PK_Idt_SaleIndent_OtherDtl PRIMARY KEY (Sys_RecordNo))
GO
-- Payments (frmPay, frmPyCost)
CREATE TABLE Pay_Sale (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), ClientName nvarchar(100), SalesPerson nvarchar(50), PaySum float,
 RecedeSum float, PayMethod nvarchar(50), TicketMode nvarchar(50), TicketNumber nvarchar(50), IndentNumber nvarchar(30), AccSub nvarchar(50), AccMemo1 nvarchar(512),
 BankName nvarchar(100), WritePerson nvarchar(50), CONSTRAINT PK_Pay_Sale PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Pay_Buy (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), ClientName nvarchar(100), PaySum float, PayMethod nvarchar(50),
 TicketMode nvarchar(50), TicketNumber nvarchar(50), IndentNumber nvarchar(30), AccSub nvarchar(50), AccMemo1 nvarchar(512), BankName nvarchar(100), WritePerson nvarchar(50),
 CONSTRAINT PK_Pay_Buy PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Pay_Other (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), ClientName nvarchar(100), PaySum float, PayMethod nvarchar(50),
 TicketMode nvarchar(50), TicketNumber nvarchar(50), IndentNumber nvarchar(30), AccSub nvarchar(50), AccMemo1 nvarchar(512), BankName nvarchar(100), WritePerson nvarchar(50),
 CONSTRAINT PK_Pay_Other PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Pay_Cost (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), SalesPerson nvarchar(50), ClientName nvarchar(100), PaySum float,
 PayMethod nvarchar(50), TicketMode nvarchar(50), TicketNumber nvarchar(50), Jsrperson nvarchar(50), AccSub nvarchar(50), AccMemo1 nvarchar(512), WritePerson nvarchar(50),
 CONSTRAINT PK_Pay_Cost PRIMARY KEY (SelfNumber))
GO
CREATE TABLE Pay_InCome (SelfNumber nvarchar(30) NOT NULL, BillDate datetime NOT NULL DEFAULT getdate(), SalesPerson nvarchar(50), ClientName nvarchar(100), PaySum float,
 PayMethod nvarchar(50), TicketMode nvarchar(50), TicketNumber nvarchar(50), Jsrperson nvarchar(50), AccSub nvarchar(50), AccMemo1 nvarchar(512), WritePerson nvarchar(50),
 CONSTRAINT PK_Pay_InCome PRIMARY KEY (SelfNumber))
GO
-- Machine maintenance plan (frmBaoyangPlan, frmBaoyangAndCheck)
CREATE TABLE Machine_Plan (Sys_RecordNo int NOT NULL, BillDate datetime, MachineName nvarchar(100), MachineAddress nvarchar(100), MachineJyPerson nvarchar(50),
 BaoyangItem nvarchar(100), BaoyangNeirong nvarchar(255), BaoyangZhouqi int, BaoyangGongju nvarchar(100), BaoyangShoufa nvarchar(255), BaoyangBiaozhun nvarchar(255),
 IsFinish bit NOT NULL DEFAULT 0, MachinePerson nvarchar(255), ActDate datetime, IsChecked bit NOT NULL DEFAULT 0, CheckPerson nvarchar(50), CheckDate datetime,
 BaoyangRenshu int, BaoyangJifen float, BaoyangKoufen float, BaoyangDefen float, MachineMemo1 nvarchar(255), CONSTRAINT PK_Machine_Plan PRIMARY KEY (Sys_RecordNo))
GO
-- Layout tables: one row per column of the table or report they describe, in FieldID order (windows add their rows)
CREATE TABLE _Stru_AllUsers (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK__Stru_AllUsers PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Arc_Client_Sale (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Arc_Client_Sale PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Arc_Client_Buy (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Arc_Client_Buy PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Arc_Client_Other (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Arc_Client_Other PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Arc_CliChild (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Arc_CliChild PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Arc_Employee_All (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Arc_Employee_All PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Arc_MachineTop (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Arc_MachineTop PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Arc_Machine (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Arc_Machine PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_GoodsKind_Buy (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_GoodsKind_Buy PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_GoodsArc_Buy (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_GoodsArc_Buy PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_GoodsPanDian_Buy (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_GoodsPanDian_Buy PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_BuyForm (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_BuyForm PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_BuyForm_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_BuyForm_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsIn (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsIn PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsIn_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsIn_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsInOut (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsInOut PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsInOut_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsInOut_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsLose (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsLose PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsLose_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsLose_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsOut (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsOut PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_GoodsOut_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_GoodsOut_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_SelfGoodsIn (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_SelfGoodsIn PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_SelfGoodsIn_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_SelfGoodsIn_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_PdtQuality (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_PdtQuality PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_PdtQuality_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_PdtQuality_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_ProductIn (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_ProductIn PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_ProductIn_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_ProductIn_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_ProductOut (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_ProductOut PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_ProductOut_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_ProductOut_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_Sheji (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_Sheji PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_Sheji_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_Sheji_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_Wjg_Ys (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_Wjg_Ys PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_Wjg_Ys_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_Wjg_Ys_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_Wjg_Yh (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_Wjg_Yh PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_Wjg_Yh_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_Wjg_Yh_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_YqPutOut (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_YqPutOut PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_YqPutOut_Dtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_YqPutOut_Dtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_SaleIndent (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_SaleIndent PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_SaleIndent_PaperDtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_SaleIndent_PaperDtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_SaleIndent_YqDtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_SaleIndent_YqDtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_SaleIndent_YhDtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_SaleIndent_YhDtl PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Idt_SaleIndent_OtherDtl (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Idt_SaleIndent_OtherDtl PRIMARY KEY (FieldID))
GO
-- Layouts of the payment and expense vouchers as frmQueryForm lists them
CREATE TABLE Stru_Pay_Sale (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Pay_Sale PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Pay_Buy (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Pay_Buy PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Pay_Other (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Pay_Other PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Pay_Cost (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Pay_Cost PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Pay_InCome (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Pay_InCome PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Machine_Plan (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Machine_Plan PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_DayReport_Wage (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_DayReport_Wage PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_YinQian_Process (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_YinQian_Process PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_YinShua_Process (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_YinShua_Process PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_YinHou_Process (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_YinHou_Process PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_ZhuangDing_Process (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_ZhuangDing_Process PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_YinJian_Version (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_YinJian_Version PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_CashBill (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_CashBill PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_ProductKc (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_ProductKc PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_GoodsKc (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_GoodsKc PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_SelfGoodsKc (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_SelfGoodsKc PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_RptCom_Month (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_RptCom_Month PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_RptDtl_BuyGoods (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_RptDtl_BuyGoods PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_RptDtl_SaleCost (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_RptDtl_SaleCost PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_RptDtl_SaleIndent (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_RptDtl_SaleIndent PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_Buy_Goods (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_Buy_Goods PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_Debt_BuyClient (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_Debt_BuyClient PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_Debt_SaleClient (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_Debt_SaleClient PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_Debt_SaleProduct (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_Debt_SaleProduct PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_GoodsStore_Buy (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_GoodsStore_Buy PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_Produce_Jiagong (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_Produce_Jiagong PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_Produce_Wage (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_Produce_Wage PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_Saleidt_Client (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_Saleidt_Client PRIMARY KEY (FieldID))
GO
-- The order statistics and production reports (frmSaleIdtTj, frmSaleDtlTj, frmQueryJitaiTime, frmGdJdque)
CREATE TABLE Stru_Rpt_SaleIdtTj (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_SaleIdtTj PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_SaleDtlTj (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_SaleDtlTj PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_JitaiTime (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_JitaiTime PRIMARY KEY (FieldID))
GO
CREATE TABLE Stru_Rpt_GdJd (FieldID int NOT NULL, FieldName nvarchar(50), FieldCaption nvarchar(50), FieldColumnKind nvarchar(20) NOT NULL, FieldDefault nvarchar(100),
 FieldVisible bit NOT NULL DEFAULT 1, FieldVisibleL1 bit NOT NULL DEFAULT 1, FieldVisibleL2 bit NOT NULL DEFAULT 1, FieldVisibleL3 bit NOT NULL DEFAULT 1,
 FieldVisibleL4 bit NOT NULL DEFAULT 1, FieldVisibleL5 bit NOT NULL DEFAULT 1, FieldVisibleL6 bit NOT NULL DEFAULT 1, FieldVisibleL7 bit NOT NULL DEFAULT 1,
 FieldWidth int NOT NULL DEFAULT 80, FieldWidthL1 int NOT NULL DEFAULT 80, FieldWidthL2 int NOT NULL DEFAULT 80, FieldWidthL3 int NOT NULL DEFAULT 80,
 FieldWidthL4 int NOT NULL DEFAULT 80, FieldWidthL5 int NOT NULL DEFAULT 80, FieldWidthL6 int NOT NULL DEFAULT 80, FieldWidthL7 int NOT NULL DEFAULT 80,
 FieldAlignment int NOT NULL DEFAULT 0, FieldFormatString nvarchar(20), FieldAllowModify bit NOT NULL DEFAULT 0, FieldAllowModifyL1 bit NOT NULL DEFAULT 0,
 FieldAllowModifyL2 bit NOT NULL DEFAULT 0, FieldAllowModifyL3 bit NOT NULL DEFAULT 0, FieldAllowModifyL4 bit NOT NULL DEFAULT 0, FieldAllowModifyL5 bit NOT NULL DEFAULT 0,
 FieldEnable bit NOT NULL DEFAULT 1, FieldWhatPart nvarchar(50), FieldSourceFieldName nvarchar(50), FieldSourceTableName nvarchar(50), FieldExpress nvarchar(255),
 FieldDataKind nvarchar(50), FieldCreateSort int NOT NULL DEFAULT 0, FieldPrnFront bit NOT NULL DEFAULT 0,
 CONSTRAINT PK_Stru_Rpt_GdJd PRIMARY KEY (FieldID))
GO
