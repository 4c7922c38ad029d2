-- Archive windows: layout rows and example rows (frmBaseArcList/frmBaseArcSet, frmGoodsArcList/frmGoodsArcSet1,
-- frmProcessArcSet, frmYjVerSet, frmZhuangDingSet, frmArcClientSet).
-- CreateControlsFromStru builds one control per FieldEnable=1 row in FieldID order; the edit windows read their
-- hidden default/kind lists by column position, so the enabled rows follow the table's columns (frmProcessArcSet
-- leaves out Sys_RecordNo first; all but frmArcClientSet and frmBaseArcSet leave out the last column).
-- FieldPrnFront=1: the window's first panel; 0: the second; FieldWhatPart other than 公共部分: a tab page of that name.
INSERT INTO _EnumClass (EnumId, EnumName, EnumItem, FixName, Tag1) VALUES
 (1001, N'客户类别', N'直接客户', 0, 0), (1002, N'客户类别', N'出版社', 0, 0), (1003, N'客户类别', N'广告公司', 0, 0)
GO
INSERT INTO Stru_Arc_Employee_All (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName) VALUES
 (1, 'NameID', N'编号', N'数据列', '0', 60, 1, NULL, NULL), (2, 'EmployeName', N'姓名', N'一般列', NULL, 100, 1, NULL, NULL),
 (3, 'DepTopID', N'部门', N'枚举列', NULL, 100, 1, 'EnumItem', N'部门大类'), (4, 'IsUsed', N'在职', N'是否列', NULL, 60, 1, NULL, NULL)
GO
INSERT INTO Stru_Arc_MachineTop (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName) VALUES
 (1, 'MachineTopID', N'设备类别', N'枚举列', NULL, 100, 1, 'EnumItem', N'设备类别'), (2, 'MachineName', N'设备名称', N'一般列', NULL, 160, 1, NULL, NULL),
 (3, 'MachineHeight', N'卷筒纸长', N'数据列', '0', 80, 1, NULL, NULL)
GO
INSERT INTO Stru_Arc_Machine (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'MachineTopID', N'设备类别', N'枚举列', NULL, 80, 1, 'EnumItem', N'设备类别', NULL),
 (2, 'MachineName', N'设备名称', N'档案列', NULL, 120, 1, 'MachineName', 'Arc_MachineTop', ' ORDER BY MachineName'),
 (3, 'BaoyangItem', N'保养条目', N'一般列', NULL, 120, 1, NULL, NULL, NULL), (4, 'MachineAddress', N'保养部位', N'一般列', NULL, 80, 1, NULL, NULL, NULL),
 (5, 'MachineJyPerson', N'检验人', N'档案列', NULL, 70, 1, 'EmployeName', 'Arc_Employee_All', ' WHERE IsUsed=1 ORDER BY NameID'),
 (6, 'BaoyangNeirong', N'保养内容', N'备注列', NULL, 160, 1, NULL, NULL, NULL), (7, 'BaoyangGongju', N'保养工具', N'一般列', NULL, 80, 1, NULL, NULL, NULL),
 (8, 'BaoyangShoufa', N'保养方法', N'备注列', NULL, 160, 1, NULL, NULL, NULL), (9, 'BaoyangBiaozhun', N'保养标准', N'备注列', NULL, 120, 1, NULL, NULL, NULL),
 (10, 'BaoyangZhouqi', N'周期(天)', N'数据列', '7', 60, 1, NULL, NULL, NULL), (11, 'BaoyangJifen', N'积分', N'数据列', '0', 50, 1, NULL, NULL, NULL)
GO
INSERT INTO Stru_Arc_CliChild (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'ClientName', N'客户名称', N'档案列', 160, 1, 'ClientName', 'Arc_Client_Sale', ' ORDER BY ClientName'), (2, 'ShopName', N'分支机构', N'一般列', 200, 1, NULL, NULL, NULL)
GO
INSERT INTO Stru_GoodsKind_Buy (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName) VALUES
 (1, 'GoodsTopID', N'材料大类', N'枚举列', 120, 1, 'EnumItem', N'材料大类'), (2, 'GoodsSysID', N'材料类别', N'一般列', 120, 1, NULL, NULL)
GO
-- GoodsRefTime, written by the stock refresh only, is shown in the list and not edited
INSERT INTO Stru_GoodsArc_Buy (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldEnable, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'GoodsTopID', N'材料大类', N'一般列', NULL, 80, 0, 1, 1, NULL, NULL, NULL), (2, 'GoodsSysID', N'材料类别', N'一般列', NULL, 80, 0, 1, 1, NULL, NULL, NULL),
 (3, 'GoodsName', N'材料名称', N'一般列', N'新材料', 160, 0, 1, 1, NULL, NULL, NULL), (4, 'GoodsCountry', N'品牌产地', N'枚举列', NULL, 60, 0, 1, 1, 'EnumItem', N'材料品牌', NULL),
 (5, 'GoodsVersion', N'纸度', N'档案列', NULL, 50, 0, 1, 1, 'zhiduName', 'zzhiduSet', ' ORDER BY Sys_RecordNo'), (6, 'GoodsSize', N'开数', N'数据列', '0', 40, 2, 1, 1, NULL, NULL, NULL),
 (7, 'GoodsSizeX', N'宽(mm)', N'数据列', '0', 50, 2, 1, 1, NULL, NULL, NULL), (8, 'GoodsSizeY', N'长(mm)', N'数据列', '0', 50, 2, 1, 1, NULL, NULL, NULL),
 (9, 'GoodsWeight', N'克重', N'数据列', '0', 50, 2, 1, 1, NULL, NULL, NULL), (10, 'GoodsMetering', N'单位', N'枚举列', NULL, 40, 0, 1, 1, 'EnumItem', N'材料单位', NULL),
 (11, 'GoodsPriceD', N'吨价', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL), (12, 'GoodsPriceZ', N'张价', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL),
 (13, 'GoodsPrice', N'最近价', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL), (14, 'GoodsPriceEx', N'上次价', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL),
 (15, 'GoodsInitAmount', N'期初数量', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL), (16, 'GoodsInitPrice', N'期初单价', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL),
 (17, 'GoodsInAmount', N'入库数量', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL), (18, 'GoodsOutAmount', N'出库数量', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL),
 (19, 'GoodsCurAmount', N'库存数量', N'数据列', '0', 60, 2, 1, 1, NULL, NULL, NULL), (20, 'GoodsCurSum', N'库存金额', N'数据列', '0', 70, 2, 1, 1, NULL, NULL, NULL),
 (21, 'IsBJUsed', N'报价用', N'是否列', NULL, 50, 1, 1, 1, NULL, NULL, NULL), (22, 'GoodsRefTime', N'刷新时间', N'日期列', NULL, 120, 0, 0, 1, NULL, NULL, NULL)
GO
INSERT INTO Stru_Arc_Client_Sale (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldPrnFront, FieldWhatPart, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'ClientName', N'客户名称', N'一般列', NULL, 160, 1, NULL, NULL, NULL, NULL),
 (2, 'ClientLx', N'客户类别', N'枚举列', NULL, 80, 1, NULL, 'EnumItem', N'客户类别', NULL),
 (3, 'SalesPerson', N'业务员', N'档案列', NULL, 70, 1, NULL, 'EmployeName', 'Arc_Employee_All', ' WHERE IsUsed=1 ORDER BY NameID'),
 (4, 'ClientLxr', N'联系人', N'一般列', NULL, 70, 1, N'联系方式', NULL, NULL, NULL), (5, 'ClientPhone', N'电话', N'一般列', NULL, 100, 1, N'联系方式', NULL, NULL, NULL),
 (6, 'ClientAddress', N'地址', N'一般列', NULL, 160, 1, N'联系方式', NULL, NULL, NULL),
 (7, 'ClientCredit', N'信用额度', N'数据列', '0', 70, 0, NULL, NULL, NULL, NULL), (8, 'InitDebt', N'期初欠款', N'数据列', '0', 70, 0, NULL, NULL, NULL, NULL),
 (9, 'IsUsed', N'使用中', N'是否列', NULL, 50, 0, NULL, NULL, NULL, NULL)
GO
-- Price tables: Sys_RecordNo and Tag1 stay out of the edit panel and the list
INSERT INTO Stru_YinQian_Process (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldEnable, FieldVisible, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', '0', 40, 0, 0, 0, 1, NULL, NULL), (2, 'ProcessNo', N'工序号', N'一般列', NULL, 50, 0, 1, 1, 1, NULL, NULL),
 (3, 'ProcessKind', N'工序', N'一般列', NULL, 80, 0, 1, 1, 1, NULL, NULL), (4, 'ProcessName', N'工艺名称', N'一般列', N'工艺', 100, 0, 1, 1, 1, NULL, NULL),
 (5, 'ProcessPriceMode', N'计价方式', N'枚举列', NULL, 60, 0, 1, 0, 1, 'EnumItem', N'印前计价方式'),
 (6, 'ProcessPrice1', N'全开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (7, 'ProcessPrice2', N'对开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (8, 'ProcessPrice3', N'3开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (9, 'ProcessPrice4', N'4开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (10, 'ProcessPrice6', N'6开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (11, 'ProcessPrice8', N'8开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (12, 'ProcessPrice16', N'16开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (13, 'ProcessPrice32', N'32开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (14, 'ProcessZDSF', N'最低收费', N'数据列', '0', 60, 2, 1, 1, 1, NULL, NULL), (15, 'ProcessMetering', N'单位', N'一般列', NULL, 50, 0, 1, 1, 1, NULL, NULL),
 (16, 'ProcessMemo1', N'说明', N'一般列', NULL, 160, 0, 1, 1, 1, NULL, NULL), (17, 'Tag1', N'默认', N'数据列', '0', 40, 0, 0, 0, 1, NULL, NULL)
GO
INSERT INTO Stru_YinHou_Process (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldEnable, FieldVisible, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', '0', 40, 0, 0, 0, 1, NULL, NULL), (2, 'ProcessNo', N'工序号', N'一般列', NULL, 50, 0, 1, 1, 1, NULL, NULL),
 (3, 'ProcessKind', N'工序', N'一般列', NULL, 80, 0, 1, 1, 1, NULL, NULL), (4, 'ProcessName', N'工艺名称', N'一般列', N'工艺', 100, 0, 1, 1, 1, NULL, NULL),
 (5, 'ProcessPriceMode', N'计价方式', N'枚举列', NULL, 60, 0, 1, 0, 1, 'EnumItem', N'印后计价方式'),
 (6, 'ProcessPrice1', N'全开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (7, 'ProcessPrice2', N'对开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (8, 'ProcessPrice3', N'3开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (9, 'ProcessPrice4', N'4开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (10, 'ProcessPrice6', N'6开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (11, 'ProcessPrice8', N'8开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (12, 'ProcessPrice16', N'16开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL), (13, 'ProcessPrice32', N'32开', N'数据列', '0', 50, 2, 1, 1, 1, NULL, NULL),
 (14, 'ProcessZDSF', N'最低收费', N'数据列', '0', 60, 2, 1, 1, 1, NULL, NULL), (15, 'ProcessMetering', N'单位', N'一般列', NULL, 50, 0, 1, 1, 1, NULL, NULL),
 (16, 'ProcessMemo1', N'说明', N'一般列', NULL, 120, 0, 1, 1, 1, NULL, NULL), (17, 'VerApply', N'适用部件', N'一般列', N'单张', 120, 0, 1, 1, 1, NULL, NULL),
 (18, 'Tag1', N'默认', N'数据列', '0', 40, 0, 0, 0, 1, NULL, NULL)
GO
INSERT INTO Stru_YinShua_Process (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldEnable, FieldVisible, FieldPrnFront) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', '0', 40, 0, 0, 0, 1), (2, 'ProcessNo', N'工序号', N'一般列', NULL, 50, 0, 1, 1, 1),
 (3, 'ProcessKind', N'印刷方式', N'一般列', NULL, 60, 0, 1, 1, 1), (4, 'ProcessName', N'机型', N'一般列', N'机型', 80, 0, 1, 1, 1),
 (5, 'ProcessFangFix', N'固定放数', N'数据列', '0', 50, 2, 1, 1, 1), (6, 'ProcessFangPer', N'放数(%)', N'数据列', '0', 50, 2, 1, 1, 1),
 (7, 'ProcessBaseShu1', N'一档起', N'数据列', '0', 50, 2, 1, 1, 1), (8, 'ProcessBaseFei1', N'一档价', N'数据列', '0', 50, 2, 1, 1, 1),
 (9, 'ProcessBaseShu2', N'二档起', N'数据列', '0', 50, 2, 1, 1, 1), (10, 'ProcessBaseFei2', N'二档价', N'数据列', '0', 50, 2, 1, 1, 1),
 (11, 'ProcessBaseShu3', N'三档起', N'数据列', '0', 50, 2, 1, 1, 1), (12, 'ProcessBaseFei3', N'三档价', N'数据列', '0', 50, 2, 1, 1, 1),
 (13, 'ProcessBaseShu4', N'四档起', N'数据列', '0', 50, 2, 1, 1, 1), (14, 'ProcessBaseFei4', N'四档价', N'数据列', '0', 50, 2, 1, 1, 1),
 (15, 'ProcessBaseShu5', N'五档起', N'数据列', '0', 50, 2, 1, 1, 1), (16, 'ProcessBaseFei5', N'五档价', N'数据列', '0', 50, 2, 1, 1, 1),
 (17, 'ProcessPrice', N'机时费', N'数据列', '0', 50, 2, 1, 1, 1), (18, 'ProcessPS', N'单色系数', N'数据列', '0', 50, 2, 1, 1, 1),
 (19, 'ProcessMetering', N'单位', N'一般列', NULL, 50, 0, 1, 1, 1), (20, 'Tag1', N'默认', N'数据列', '0', 40, 0, 0, 0, 1)
GO
INSERT INTO Stru_ZhuangDing_Process (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldEnable, FieldVisible, FieldPrnFront) VALUES
 (1, 'ProcessNo', N'编号', N'一般列', 'Z', 50, 0, 1, 1, 1), (2, 'ProcessKind', N'装订方式', N'一般列', N'装订', 80, 0, 1, 1, 1),
 (3, 'ProcessPrice1', N'全开', N'数据列', '0', 50, 2, 1, 1, 1), (4, 'ProcessPrice2', N'对开', N'数据列', '0', 50, 2, 1, 1, 1),
 (5, 'ProcessPrice3', N'3开', N'数据列', '0', 50, 2, 1, 1, 1), (6, 'ProcessPrice4', N'4开', N'数据列', '0', 50, 2, 1, 1, 1),
 (7, 'ProcessPrice6', N'6开', N'数据列', '0', 50, 2, 1, 1, 1), (8, 'ProcessPrice8', N'8开', N'数据列', '0', 50, 2, 1, 1, 1),
 (9, 'ProcessPrice16', N'16开', N'数据列', '0', 50, 2, 1, 1, 1), (10, 'ProcessPrice32', N'32开', N'数据列', '0', 50, 2, 1, 1, 1),
 (11, 'ProcessMBZD', N'每本装订费', N'数据列', '0', 60, 2, 1, 1, 1), (12, 'ProcessZDSF', N'最低收费', N'数据列', '0', 60, 2, 1, 1, 1),
 (13, 'VerApply', N'适用部件', N'一般列', N'书刊/画册', 120, 0, 1, 1, 1), (14, 'Tag1', N'默认', N'数据列', '0', 40, 0, 0, 0, 1)
GO
INSERT INTO Stru_YinJian_Version (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldEnable, FieldVisible, FieldPrnFront) VALUES
 (1, 'NameID', N'序号', N'数据列', '0', 40, 0, 1, 1, 1), (2, 'YinJianVerName', N'规格名称', N'一般列', N'规格', 100, 0, 1, 1, 1),
 (3, 'YinJianSizeX', N'宽(mm)', N'数据列', '0', 60, 2, 1, 1, 1), (4, 'YinJianSizeY', N'高(mm)', N'数据列', '0', 60, 2, 1, 1, 1),
 (5, 'ZhiDuVersion', N'固定方式', N'数据列', '0', 60, 2, 1, 1, 1), (6, 'YinJianVersion', N'印出开数', N'数据列', '16', 60, 2, 1, 1, 1),
 (7, 'YinZhangVersion', N'纸张开数', N'数据列', '16', 60, 2, 1, 1, 1), (8, 'VerApply', N'适用部件', N'一般列', N'单张', 160, 0, 1, 1, 1),
 (9, 'Tag1', N'默认', N'数据列', '0', 40, 0, 0, 0, 1)
GO
-- Example rows for the lists
INSERT INTO Arc_Employee_All (NameID, EmployeName, DepTopID, IsUsed) VALUES (2, N'周明', N'业务部', 1), (3, N'吴刚', N'生产部', 1)
GO
INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson, ClientLxr, ClientPhone, ClientAddress, ClientCredit, InitDebt, IsUsed) VALUES
 (N'华文出版社', N'出版社', N'周明', N'刘经理', '010-66660001', N'示例市文化路8号', 50000, 0, 1)
GO
INSERT INTO Arc_CliChild (ClientName, ShopName) VALUES (N'华文出版社', N'华文出版社教材部')
GO
INSERT INTO Arc_MachineTop (MachineTopID, MachineName, MachineHeight) VALUES (N'印刷设备', N'海德堡四色机', 1020), (N'印后设备', N'程控切纸机', 0)
GO
INSERT INTO Arc_Machine (MachineTopID, MachineName, BaoyangItem, MachineAddress, MachineJyPerson, BaoyangNeirong, BaoyangGongju, BaoyangShoufa, BaoyangBiaozhun, BaoyangZhouqi, BaoyangJifen) VALUES
 (N'印刷设备', N'海德堡四色机', N'水辊清洗', N'水斗', N'吴刚', N'清洗水斗和水辊', N'清洗剂', N'拆下水辊清洗', N'无油污', 7, 2)
GO
INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsCountry, GoodsVersion, GoodsSize, GoodsSizeX, GoodsSizeY, GoodsWeight, GoodsMetering, GoodsPriceD, GoodsPriceZ,
 GoodsPrice, GoodsPriceEx, GoodsInitAmount, GoodsInitPrice, IsBJUsed) VALUES
 (N'普通单张纸', N'铜版纸', N'157克国产正度铜版纸', N'国产', 0, 0, 787, 1092, 157, N'张', 6000, 0.81, 0.81, 0.81, 1000, 0.81, 1),
 (N'普通单张纸', N'铜版纸', N'128克进口大度铜版纸', N'进口', 1, 0, 889, 1194, 128, N'令', 6500, 0.883, 441.5, 441.5, 20, 441.5, 1),
 (N'版材', N'PS版', N'PS版1030', NULL, 0, 0, 0, 0, 0, N'块', 0, 0, 35, 35, 50, 35, 0)
GO
INSERT INTO YinQian_Kind (ProcessNo, ProcessKind, ProcessPriceMode, ProcessMetering, ProcessMemo1, Tag1) VALUES
 ('Q1', N'晒版', 1, N'块', N'按印张色数和印张开数档次计价', 1), ('Q2', N'排版', 0, N'页', N'按原稿页数和开数档次计价', 0)
GO
INSERT INTO YinQian_Process (Sys_RecordNo, ProcessNo, ProcessKind, ProcessName, ProcessPriceMode, ProcessPrice1, ProcessPrice2, ProcessPrice3, ProcessPrice4, ProcessPrice6,
 ProcessPrice8, ProcessPrice16, ProcessPrice32, ProcessZDSF, ProcessMetering, ProcessMemo1, Tag1) VALUES
 (1, 'Q1', N'晒版', N'PS版晒版', 1, 80, 60, 50, 40, 30, 25, 20, 15, 20, N'块', N'按印张色数和印张开数档次计价', 1),
 (2, 'Q2', N'排版', N'电脑排版', 0, 20, 15, 12, 10, 8, 6, 5, 4, 50, N'页', N'按原稿页数和开数档次计价', 0)
GO
INSERT INTO YinHou_Kind (ProcessNo, ProcessKind, ProcessPriceMode, ProcessMetering, ProcessMemo1, Tag1) VALUES
 ('H1', N'覆膜', 2, N'平方米', N'按印张面积计价', 1), ('H2', N'模切', 0, N'块（个）', N'每块一个价格', 0)
GO
INSERT INTO YinHou_Process (Sys_RecordNo, ProcessNo, ProcessKind, ProcessName, ProcessPriceMode, ProcessPrice1, ProcessPrice2, ProcessPrice3, ProcessPrice4, ProcessPrice6,
 ProcessPrice8, ProcessPrice16, ProcessPrice32, ProcessZDSF, ProcessMetering, ProcessMemo1, VerApply, Tag1) VALUES
 (1, 'H1', N'覆膜', N'光膜', 2, 0.6, 0.6, 0.6, 0.6, 0.6, 0.6, 0.6, 0.6, 100, N'平方米', N'按印张面积计价', N'单张 书刊/画册 ', 1),
 (2, 'H1', N'覆膜', N'哑膜', 2, 0.7, 0.7, 0.7, 0.7, 0.7, 0.7, 0.7, 0.7, 100, N'平方米', N'按印张面积计价', N'单张 书刊/画册 ', 0),
 (3, 'H2', N'模切', N'普通模切', 0, 300, 200, 150, 120, 100, 80, 60, 50, 150, N'块（个）', N'每块一个价格', N'纸盒 纸袋 ', 0)
GO
INSERT INTO ZhuangDing_Process (ProcessNo, ProcessKind, ProcessPrice1, ProcessPrice2, ProcessPrice3, ProcessPrice4, ProcessPrice6, ProcessPrice8, ProcessPrice16, ProcessPrice32,
 ProcessMBZD, ProcessZDSF, VerApply, Tag1) VALUES
 ('Z1', N'骑马钉', 0.02, 0.02, 0.02, 0.02, 0.02, 0.02, 0.03, 0.04, 0.05, 50, N'书刊/画册 ', 1),
 ('Z2', N'胶装', 0.03, 0.03, 0.03, 0.03, 0.03, 0.03, 0.04, 0.05, 0.3, 100, N'书刊/画册 ', 0)
GO
INSERT INTO YinJian_Version (NameID, YinJianVerName, YinJianSizeX, YinJianSizeY, ZhiDuVersion, YinJianVersion, YinZhangVersion, VerApply, Tag1) VALUES
 (1, N'16开', 185, 260, 1, 16, 16, N'单张 书刊/画册 ', 1), (2, N'8开', 260, 370, 1, 8, 8, N'单张 ', 0), (3, 'A4', 210, 297, 0, 16, 16, N'单张 书刊/画册 ', 0)
GO
