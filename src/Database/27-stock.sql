-- Stocktake and stock query windows (frmReStock, frmCheckKc, frmCheckSelfKc)
-- Stocktake lines: the counted amount is typed in (FieldAllowModify); the difference follows it
INSERT INTO Stru_GoodsPanDian_Buy (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString, FieldAllowModify) VALUES
 (1, 'SelfNumber', N'盘点单号', N'一般列', 0, 100, 0, NULL, 0), (2, 'BillDate', N'盘点日期', N'日期列', 0, 80, 0, 'yyyy-MM-dd', 0),
 (3, 'WritePerson', N'盘点人', N'一般列', 0, 60, 0, NULL, 0), (4, 'idtMemo1', N'备注', N'备注列', 0, 120, 0, NULL, 0),
 (5, 'Sys_RecordNo', N'序号', N'数据列', 0, 40, 0, NULL, 0), (6, 'GoodsTopID', N'材料大类', N'一般列', 0, 80, 0, NULL, 0),
 (7, 'GoodsSysID', N'材料类别', N'一般列', 1, 80, 0, NULL, 0), (8, 'GoodsName', N'材料名称', N'一般列', 1, 160, 0, NULL, 0),
 (9, 'GoodsMetering', N'单位', N'一般列', 1, 40, 0, NULL, 0), (10, 'GoodsPrice', N'单价', N'数据列', 1, 60, 2, 'n3', 0),
 (11, 'GoodsKcAmount', N'账面数量', N'数据列', 1, 80, 2, 'n2', 0), (12, 'GoodsPdAmount', N'盘点数量', N'数据列', 1, 80, 2, 'n2', 1),
 (13, 'GoodsYkAmount', N'盈亏数量', N'数据列', 1, 80, 2, 'n2', 0), (14, 'GoodsYkSum', N'盈亏金额', N'数据列', 1, 80, 2, 'n2', 0)
GO
-- Material stock: one row per material (a class or all), or the moves of one material after its opening stock
INSERT INTO Stru_Rpt_GoodsKc (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'IdtKind', N'摘要', N'一般列', 90, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsName', N'材料名称', N'一般列', 160, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsMetering', N'单位', N'一般列', 40, 0, NULL, 'System.String', NULL, 5, 0), (6, 'GoodsPrice', N'单价', N'一般列', 60, 2, 'n3', 'System.Double', NULL, 6, 0),
 (7, 'GoodsInitAmount', N'期初数量', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 7, 1), (8, 'GoodsInAmount', N'入库数量', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 8, 1),
 (9, 'GoodsOutAmount', N'出库数量', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 9, 1),
 (10, 'GoodsKcAmount', N'库存数量', N'表达式列', 80, 2, 'n2', 'System.Double', 'GoodsInitAmount+GoodsInAmount-GoodsOutAmount', 10, 0),
 (11, 'GoodsKcSum', N'库存金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 11, 1)
GO
-- Client-supplied material: received on 自带料入库单, used by the client's work orders
INSERT INTO Stru_Rpt_SelfGoodsKc (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'IdtKind', N'摘要', N'一般列', 90, 0, NULL, 'System.String', NULL, 3, 0), (4, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsName', N'材料名称', N'一般列', 160, 0, NULL, 'System.String', NULL, 5, 0), (6, 'GoodsMetering', N'单位', N'一般列', 40, 0, NULL, 'System.String', NULL, 6, 0),
 (7, 'GoodsInAmount', N'入库数量', N'一般列', 80, 2, 'n0', 'System.Double', NULL, 7, 1), (8, 'GoodsOutAmount', N'用料数量', N'一般列', 80, 2, 'n0', 'System.Double', NULL, 8, 1),
 (9, 'GoodsKcAmount', N'结存数量', N'表达式列', 80, 2, 'n0', 'System.Double', 'GoodsInAmount-GoodsOutAmount', 9, 0)
GO
