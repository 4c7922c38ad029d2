-- Documents entered in frmTypeINx: the layout of each header (Stru_<T>) and detail grid (Stru_<T>_Dtl).
-- Header rows with FieldWhatPart 公共部分 become the edit controls (FieldPrnFront=1 above the grid, 0 below it);
-- SelfNumber and idtMemo1 have their own boxes, and the other rows give the defaults of a new header and the
-- columns of the lists. FieldVisibleL1/FieldWidthL1/FieldAllowModify of GoodsIn and ProductOut: frmSelJZ's list.
INSERT INTO Stru_Idt_BuyForm (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'SelfNumber', N'通知单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL, NULL), (2, 'BillDate', N'日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL, NULL),
 (3, 'ClientName', N'供应商', N'档案列', 140, 0, NULL, N'公共部分', 1, 'ClientName', 'Arc_Client_Buy', ' WHERE IsUsed=1 ORDER BY ClientName'),
 (4, 'IndentNumber', N'定单号', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL), (5, 'ClientLxr', N'联系人', N'一般列', 70, 0, NULL, N'公共部分', 1, NULL, NULL, NULL),
 (6, 'ClientPhone', N'电话', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL), (7, 'ClientFax', N'传真', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL),
 (8, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL, NULL), (9, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL, NULL),
 (10, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL, NULL), (11, 'IdtGdsIn', N'已入库', N'是否列', 50, 1, NULL, NULL, 0, NULL, NULL, NULL)
GO
INSERT INTO Stru_Idt_GoodsIn (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress, FieldVisibleL1, FieldWidthL1, FieldAllowModify) VALUES
 (1, 'IsSelect', N'选择', N'是否列', 40, 1, NULL, NULL, 0, NULL, NULL, NULL, 1, 40, 1), (2, 'SelfNumber', N'入库单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL, NULL, 1, 100, 0),
 (3, 'BillDate', N'入库日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL, NULL, 1, 90, 0),
 (4, 'ClientName', N'供应商', N'档案列', 140, 0, NULL, N'公共部分', 1, 'ClientName', 'Arc_Client_Buy', ' WHERE IsUsed=1 ORDER BY ClientName', 1, 140, 0),
 (5, 'IndentNumber', N'采购单号', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL, 1, 100, 0),
 (6, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL, NULL, 1, 90, 0), (7, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL, NULL, 1, 120, 0),
 (8, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL, NULL, 0, 80, 0), (9, 'idtJZFinish', N'已结帐', N'是否列', 50, 1, NULL, NULL, 0, NULL, NULL, NULL, 1, 50, 1)
GO
INSERT INTO Stru_Idt_GoodsInOut (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'SelfNumber', N'退货单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL, NULL), (2, 'BillDate', N'退货日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL, NULL),
 (3, 'ClientName', N'供应商', N'档案列', 140, 0, NULL, N'公共部分', 1, 'ClientName', 'Arc_Client_Buy', ' WHERE IsUsed=1 ORDER BY ClientName'),
 (4, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL, NULL), (5, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL, NULL),
 (6, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL, NULL)
GO
INSERT INTO Stru_Idt_GoodsLose (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'报损单号', N'一般列', 100, 0, NULL, NULL, 0), (2, 'BillDate', N'报损日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1),
 (3, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0), (4, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0), (5, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0)
GO
INSERT INTO Stru_Idt_GoodsOut (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName) VALUES
 (1, 'SelfNumber', N'领料单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL), (2, 'BillDate', N'领料日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL),
 (3, 'OutReason', N'领料原因', N'枚举列', 80, 0, NULL, N'公共部分', 1, 'EnumItem', N'领料原因'), (4, 'IndentNumber', N'工单号', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL),
 (5, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL), (6, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL),
 (7, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL)
GO
INSERT INTO Stru_Idt_SelfGoodsIn (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'入库单号', N'一般列', 100, 0, NULL, NULL, 0), (2, 'BillDate', N'入库日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1),
 (3, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0), (4, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0)
GO
INSERT INTO Stru_Idt_PdtQuality (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'检验单号', N'一般列', 100, 0, NULL, NULL, 0), (2, 'BillDate', N'检验日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1),
 (3, 'GoodsTotalSum', N'扣款金额', N'数据列', 90, 2, 'n2', NULL, 0), (4, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0), (5, 'WritePerson', N'检验人', N'一般列', 70, 0, NULL, N'公共部分', 0)
GO
INSERT INTO Stru_Idt_ProductIn (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'SelfNumber', N'入库单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL, NULL), (2, 'BillDate', N'入库日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL, NULL),
 (3, 'ClientName', N'客户名称', N'档案列', 140, 0, NULL, N'公共部分', 1, 'ClientName', 'Arc_Client_Sale', ' WHERE IsUsed=1 ORDER BY ClientName'),
 (4, 'SalesPerson', N'业务员', N'档案列', 70, 0, NULL, N'公共部分', 1, 'EmployeName', 'Arc_Employee_All', ' WHERE IsUsed=1 ORDER BY NameID'),
 (5, 'ShopName', N'分支机构', N'一般列', 80, 0, NULL, NULL, 0, NULL, NULL, NULL), (6, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL, NULL),
 (7, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL, NULL), (8, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL, NULL)
GO
INSERT INTO Stru_Idt_ProductOut (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress, FieldVisibleL1, FieldWidthL1, FieldAllowModify) VALUES
 (1, 'IsSelect', N'选择', N'是否列', 40, 1, NULL, NULL, 0, NULL, NULL, NULL, 1, 40, 1), (2, 'SelfNumber', N'出库单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL, NULL, 1, 100, 0),
 (3, 'BillDate', N'出库日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL, NULL, 1, 90, 0),
 (4, 'ClientName', N'客户名称', N'档案列', 140, 0, NULL, N'公共部分', 1, 'ClientName', 'Arc_Client_Sale', ' WHERE IsUsed=1 ORDER BY ClientName', 1, 140, 0),
 (5, 'SalesPerson', N'业务员', N'档案列', 70, 0, NULL, N'公共部分', 1, 'EmployeName', 'Arc_Employee_All', ' WHERE IsUsed=1 ORDER BY NameID', 1, 70, 0),
 (6, 'ShopName', N'分支机构', N'档案列', 120, 0, NULL, N'公共部分', 1, 'ShopName', 'Arc_CliChild', ' ORDER BY ShopName', 0, 80, 0),
 (7, 'ClientAddress', N'送货地址', N'一般列', 160, 0, NULL, N'公共部分', 1, NULL, NULL, NULL, 0, 80, 0),
 (8, 'ClientPhone', N'电话', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL, 0, 80, 0),
 (9, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL, NULL, 1, 90, 0), (10, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL, NULL, 1, 120, 0),
 (11, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL, NULL, 0, 80, 0), (12, 'idtJZFinish', N'已结帐', N'是否列', 50, 1, NULL, NULL, 0, NULL, NULL, NULL, 1, 50, 1)
GO
INSERT INTO Stru_Idt_Sheji (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'设计单号', N'一般列', 100, 0, NULL, NULL, 0), (2, 'BillDate', N'日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1),
 (3, 'IndentNumber', N'定单号', N'一般列', 100, 0, NULL, N'公共部分', 1), (4, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0), (5, 'WritePerson', N'设计人', N'一般列', 70, 0, NULL, N'公共部分', 0)
GO
INSERT INTO Stru_Idt_Wjg_Ys (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'SelfNumber', N'通知单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL, NULL), (2, 'BillDate', N'日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL, NULL),
 (3, 'ClientName', N'外加工单位', N'档案列', 140, 0, NULL, N'公共部分', 1, 'ClientName', 'Arc_Client_Other', ' WHERE IsUsed=1 ORDER BY ClientName'),
 (4, 'IndentNumber', N'工单号', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL), (5, 'ClientLxr', N'联系人', N'一般列', 70, 0, NULL, N'公共部分', 1, NULL, NULL, NULL),
 (6, 'ClientPhone', N'电话', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL), (7, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL, NULL),
 (8, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL, NULL), (9, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL, NULL)
GO
INSERT INTO Stru_Idt_Wjg_Yh SELECT * FROM Stru_Idt_Wjg_Ys
GO
INSERT INTO Stru_Idt_YqPutOut (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldWhatPart, FieldPrnFront, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'SelfNumber', N'通知单号', N'一般列', 100, 0, NULL, NULL, 0, NULL, NULL, NULL), (2, 'BillDate', N'日期', N'日期列', 90, 0, 'yyyy-MM-dd', N'公共部分', 1, NULL, NULL, NULL),
 (3, 'ClientName', N'输出单位', N'档案列', 140, 0, NULL, N'公共部分', 1, 'ClientName', 'Arc_Client_Other', ' WHERE IsUsed=1 ORDER BY ClientName'),
 (4, 'IndentNumber', N'定单号', N'一般列', 100, 0, NULL, N'公共部分', 1, NULL, NULL, NULL), (5, 'GoodsTotalSum', N'金额', N'数据列', 90, 2, 'n2', NULL, 0, NULL, NULL, NULL),
 (6, 'idtMemo1', N'备注', N'备注列', 120, 0, NULL, NULL, 0, NULL, NULL, NULL), (7, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, N'公共部分', 0, NULL, NULL, NULL)
GO
-- Detail grids: Sys_RecordNo and SelfNumber hidden; FieldAllowModify: what may be corrected in the grid
INSERT INTO Stru_Idt_GoodsIn_Dtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, NULL, 0), (2, 'SelfNumber', N'单号', N'一般列', NULL, 0, 100, 0, NULL, 0),
 (3, 'GoodsName', N'材料名称', N'一般列', NULL, 1, 180, 0, NULL, 0), (4, 'GoodsMetering', N'单位', N'一般列', NULL, 1, 40, 0, NULL, 0),
 (5, 'GoodsAmount', N'数量', N'数据列', '0', 1, 70, 2, 'n2', 1), (6, 'GoodsPrice', N'单价', N'数据列', '0', 1, 70, 2, 'n4', 1),
 (7, 'GoodsDiscount', N'折扣', N'数据列', '1', 1, 50, 2, 'n2', 1), (8, 'GoodsTransSum', N'运费', N'数据列', '0', 1, 60, 2, 'n2', 1),
 (9, 'GoodsSum', N'金额', N'数据列', '0', 1, 90, 2, 'n2', 0)
GO
INSERT INTO Stru_Idt_BuyForm_Dtl SELECT * FROM Stru_Idt_GoodsIn_Dtl WHERE FieldName<>'GoodsDiscount'
GO
INSERT INTO Stru_Idt_GoodsInOut_Dtl SELECT * FROM Stru_Idt_BuyForm_Dtl WHERE FieldName<>'GoodsTransSum'
GO
INSERT INTO Stru_Idt_GoodsLose_Dtl SELECT * FROM Stru_Idt_GoodsInOut_Dtl
GO
INSERT INTO Stru_Idt_GoodsOut_Dtl SELECT * FROM Stru_Idt_GoodsInOut_Dtl
GO
INSERT INTO Stru_Idt_SelfGoodsIn_Dtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, NULL, 0), (2, 'SelfNumber', N'单号', N'一般列', NULL, 0, 100, 0, NULL, 0),
 (3, 'IndentNumber', N'定单号', N'一般列', NULL, 1, 100, 0, NULL, 0), (4, 'ClientName', N'客户名称', N'一般列', NULL, 1, 140, 0, NULL, 0),
 (5, 'GoodsName', N'纸张名称', N'一般列', NULL, 1, 180, 0, NULL, 0), (6, 'GoodsMetering', N'单位', N'一般列', NULL, 1, 40, 0, NULL, 0),
 (7, 'GoodsAmount', N'数量', N'数据列', '0', 1, 70, 2, 'n2', 1), (8, 'GoodsPrice', N'单价', N'数据列', '0', 1, 70, 2, 'n4', 1),
 (9, 'GoodsSum', N'金额', N'数据列', '0', 1, 90, 2, 'n2', 0)
GO
INSERT INTO Stru_Idt_PdtQuality_Dtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, NULL, 0), (2, 'SelfNumber', N'单号', N'一般列', NULL, 0, 100, 0, NULL, 0),
 (3, 'IndentNumber', N'工单号', N'一般列', NULL, 1, 100, 0, NULL, 0), (4, 'ClientName', N'客户名称', N'一般列', NULL, 1, 140, 0, NULL, 0),
 (5, 'GoodsName', N'印件名称', N'一般列', NULL, 1, 140, 0, NULL, 0), (6, 'GoodsAmount', N'数量', N'数据列', '0', 1, 70, 2, 'n0', 0),
 (7, 'GoodsMetering', N'单位', N'一般列', NULL, 1, 40, 0, NULL, 0), (8, 'CheckMemo', N'检验结果', N'备注列', NULL, 1, 160, 0, NULL, 1),
 (9, 'FakuanSum', N'扣款金额', N'数据列', '0', 1, 80, 2, 'n2', 1)
GO
INSERT INTO Stru_Idt_ProductIn_Dtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, NULL, 0), (2, 'SelfNumber', N'单号', N'一般列', NULL, 0, 100, 0, NULL, 0),
 (3, 'IndentNumber', N'定单号', N'一般列', NULL, 1, 100, 0, NULL, 0), (4, 'GoodsName', N'产品名称', N'一般列', NULL, 1, 160, 0, NULL, 0),
 (5, 'GoodsCountry', N'规格', N'一般列', NULL, 1, 70, 0, NULL, 0), (6, 'GoodsVersion', N'号码', N'一般列', NULL, 1, 80, 0, NULL, 1),
 (7, 'GoodsMetering', N'单位', N'一般列', NULL, 1, 40, 0, NULL, 0), (8, 'GoodsAmount', N'数量', N'数据列', '0', 1, 70, 2, 'n0', 1),
 (9, 'GoodsPrice', N'单价', N'数据列', '0', 1, 70, 2, 'n4', 1), (10, 'GoodsSum', N'金额', N'数据列', '0', 1, 90, 2, 'n2', 0)
GO
INSERT INTO Stru_Idt_ProductOut_Dtl SELECT * FROM Stru_Idt_ProductIn_Dtl
GO
UPDATE Stru_Idt_ProductOut_Dtl SET FieldID=11 WHERE FieldName='GoodsSum'
GO
INSERT INTO Stru_Idt_ProductOut_Dtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (10, 'GoodsDiscount', N'折扣', N'数据列', '1', 1, 50, 2, 'n2', 1)
GO
INSERT INTO Stru_Idt_Wjg_Yh_Dtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, NULL, 0), (2, 'SelfNumber', N'单号', N'一般列', NULL, 0, 100, 0, NULL, 0),
 (3, 'UnitName', N'部件', N'一般列', NULL, 1, 80, 0, NULL, 0), (4, 'UnitItem', N'项目', N'一般列', NULL, 1, 120, 0, NULL, 0),
 (5, 'UnitAmount', N'数量', N'数据列', '0', 1, 70, 2, 'n2', 1), (6, 'UnitMetering', N'单位', N'一般列', NULL, 1, 40, 0, NULL, 0),
 (7, 'UnitPrice', N'单价', N'数据列', '0', 1, 70, 2, 'n4', 1), (8, 'UnitSum', N'金额', N'数据列', '0', 1, 90, 2, 'n2', 0),
 (9, 'UnitBeizhu', N'要求', N'备注列', NULL, 1, 160, 0, NULL, 1)
GO
INSERT INTO Stru_Idt_YqPutOut_Dtl SELECT * FROM Stru_Idt_Wjg_Yh_Dtl
GO
INSERT INTO Stru_Idt_Sheji_Dtl SELECT * FROM Stru_Idt_Wjg_Yh_Dtl
GO
UPDATE Stru_Idt_Sheji_Dtl SET FieldAllowModify=1 WHERE FieldName='UnitSum'
GO
INSERT INTO Stru_Idt_Wjg_Ys_Dtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, NULL, 0), (2, 'SelfNumber', N'单号', N'一般列', NULL, 0, 100, 0, NULL, 0),
 (3, 'UnitName', N'部件', N'一般列', NULL, 1, 80, 0, NULL, 0), (4, 'UnitPaperName', N'纸张', N'一般列', NULL, 1, 160, 0, NULL, 0),
 (5, 'UnitPaperTotal', N'印张数', N'数据列', '0', 1, 70, 2, 'n0', 1), (6, 'UnitYinSe', N'色数', N'一般列', NULL, 1, 50, 0, NULL, 0),
 (7, 'UnitYsFangshi', N'印刷方式', N'一般列', NULL, 1, 80, 0, NULL, 0), (8, 'UnitPaperSum', N'纸张金额', N'数据列', '0', 1, 80, 2, 'n2', 1),
 (9, 'UnitYsSum', N'印刷金额', N'数据列', '0', 1, 80, 2, 'n2', 1), (10, 'UnitSum', N'金额', N'数据列', '0', 1, 90, 2, 'n2', 0)
GO
-- Why materials are issued; 工单 marks an issue for a work order (its order gets IdtLlEnd)
INSERT INTO _EnumClass (EnumId, EnumName, EnumItem, FixName, Tag1) VALUES
 (2001, N'领料原因', N'工单', 1, 1), (2002, N'领料原因', N'车间领用', 0, 0), (2003, N'领料原因', N'其他', 0, 0)
GO
-- Daily piece work (生产日报表): one record per worker, order and process, numbered like a document
INSERT INTO Stru_DayReport_Wage (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'SelfNumber', N'单号', N'一般列', NULL, 100, 0, NULL, 0, NULL, NULL, NULL), (2, 'BillDate', N'日期', N'日期列', NULL, 90, 0, 'yyyy-MM-dd', 1, NULL, NULL, NULL),
 (3, 'EmployeName', N'员工', N'档案列', NULL, 70, 0, NULL, 1, 'EmployeName', 'Arc_Employee_All', ' WHERE IsUsed=1 ORDER BY NameID'),
 (4, 'IndentNumber', N'定单号', N'一般列', NULL, 100, 0, NULL, 1, NULL, NULL, NULL), (5, 'GoodsName', N'印件名称', N'一般列', NULL, 140, 0, NULL, 1, NULL, NULL, NULL),
 (6, 'ProcessName', N'工序', N'一般列', NULL, 100, 0, NULL, 1, NULL, NULL, NULL), (7, 'MachineName', N'机台', N'档案列', NULL, 100, 0, NULL, 1, 'MachineName', 'Arc_MachineTop', ' ORDER BY MachineName'),
 (8, 'WorkAmount', N'数量', N'数据列', '0', 70, 2, 'n0', 1, NULL, NULL, NULL), (9, 'WorkPrice', N'单价', N'数据列', '0', 70, 2, 'n4', 1, NULL, NULL, NULL),
 (10, 'WorkSum', N'工资', N'数据列', '0', 80, 2, 'n2', 0, NULL, NULL, NULL), (11, 'idtMemo1', N'备注', N'备注列', NULL, 120, 0, NULL, 1, NULL, NULL, NULL),
 (12, 'WritePerson', N'制单', N'一般列', NULL, 70, 0, NULL, 0, NULL, NULL, NULL)
GO
