-- Payment, cash-flow, finished-goods stock and maintenance windows (frmPay, frmSelJZ, frmPyCost, frmCheckCashKc, frmRptProductKc, frmBaoyangAndCheck)
-- Report columns: built in FieldCreateSort order with the .NET type in FieldDataKind; FieldPrnFront columns get a 总计; 表达式列 computes from FieldExpress
INSERT INTO Stru_Rpt_CashBill (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'序号', N'主键列', 60, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'日期', N'一般列', 120, 0, 'yyyy-MM-dd HH:mm', 'System.DateTime', NULL, 2, 0),
 (3, 'PayMethod', N'收付方式', N'一般列', 80, 0, NULL, 'System.String', NULL, 3, 0), (4, 'ClientName', N'客户/单位', N'一般列', 160, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'AccSub', N'项目', N'一般列', 90, 0, NULL, 'System.String', NULL, 5, 0), (6, 'BillIn', N'收入', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 6, 1),
 (7, 'BillOut', N'支出', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 7, 1), (8, 'BillYe', N'余额', N'表达式列', 90, 2, 'n2', 'System.Double', 'BillIn-BillOut', 8, 0)
GO
INSERT INTO Stru_Rpt_ProductKc (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 2, 0),
 (3, 'GoodsName', N'产品名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsCountry', N'规格', N'一般列', 70, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsMetering', N'单位', N'一般列', 40, 0, NULL, 'System.String', NULL, 5, 0), (6, 'GoodsInAmount', N'入库数量', N'一般列', 80, 2, 'n0', 'System.Double', NULL, 6, 1),
 (7, 'GoodsInVersion', N'入库号码', N'一般列', 90, 0, NULL, 'System.String', NULL, 7, 0), (8, 'GoodsOutAmount', N'出库数量', N'一般列', 80, 2, 'n0', 'System.Double', NULL, 8, 1),
 (9, 'GoodsOutVersion', N'出库号码', N'一般列', 90, 0, NULL, 'System.String', NULL, 9, 0),
 (10, 'GoodsKcAmount', N'库存数量', N'表达式列', 80, 2, 'n0', 'System.Double', 'GoodsInAmount-GoodsOutAmount', 10, 0)
GO
-- Maintenance plan grid (read-only: maintenance and checks are recorded by the buttons)
INSERT INTO Stru_Machine_Plan (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', 0, 40, 0, NULL), (2, 'BillDate', N'计划日期', N'日期列', 1, 80, 0, 'yyyy-MM-dd'),
 (3, 'MachineName', N'设备名称', N'一般列', 1, 100, 0, NULL), (4, 'MachineAddress', N'位置', N'一般列', 1, 70, 0, NULL),
 (5, 'MachineJyPerson', N'负责人', N'一般列', 1, 60, 0, NULL), (6, 'BaoyangItem', N'保养条目', N'一般列', 1, 100, 0, NULL),
 (7, 'BaoyangNeirong', N'保养内容', N'备注列', 1, 140, 0, NULL), (8, 'BaoyangZhouqi', N'周期(天)', N'数据列', 1, 50, 2, 'n0'),
 (9, 'BaoyangGongju', N'工具', N'一般列', 0, 80, 0, NULL), (10, 'BaoyangShoufa', N'手法', N'备注列', 0, 80, 0, NULL),
 (11, 'BaoyangBiaozhun', N'标准', N'备注列', 0, 80, 0, NULL), (12, 'IsFinish', N'已保养', N'是否列', 1, 50, 1, NULL),
 (13, 'MachinePerson', N'保养人', N'一般列', 1, 80, 0, NULL), (14, 'ActDate', N'保养日期', N'日期列', 1, 80, 0, 'yyyy-MM-dd'),
 (15, 'IsChecked', N'已检查', N'是否列', 1, 50, 1, NULL), (16, 'CheckPerson', N'检查人', N'一般列', 1, 60, 0, NULL),
 (17, 'CheckDate', N'检查日期', N'日期列', 1, 80, 0, 'yyyy-MM-dd'), (18, 'BaoyangRenshu', N'保养人数', N'数据列', 1, 50, 2, 'n0'),
 (19, 'BaoyangJifen', N'积分', N'数据列', 1, 50, 2, 'n1'), (20, 'BaoyangKoufen', N'扣分', N'数据列', 1, 50, 2, 'n1'),
 (21, 'BaoyangDefen', N'得分', N'数据列', 1, 50, 2, 'n2'), (22, 'MachineMemo1', N'备注', N'备注列', 1, 120, 0, NULL)
GO
-- One client of each kind to pay or collect from
INSERT INTO Arc_Client_Buy (ClientName, ClientLxr, InitDebt, IsUsed) VALUES (N'示例收付纸业公司', N'李四', 1000, 1)
GO
INSERT INTO Arc_Client_Sale (ClientName, ClientLx, SalesPerson, ClientLxr, InitDebt, IsUsed) VALUES (N'示例收付客户', N'普通客户', N'张三', N'王五', 500, 1)
GO
INSERT INTO Arc_Client_Other (ClientName, ClientLxr, InitDebt, IsUsed) VALUES (N'示例收付装订厂', N'赵六', 0, 1)
GO
