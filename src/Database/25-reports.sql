-- Report windows frmReport, frmRptMonth, frmRptDtl, frmRptDtlBuy, frmRptSaleCost: the columns, built in FieldCreateSort order with the
-- .NET type in FieldDataKind; the 主键列 names each row and carries 总计; FieldPrnFront columns are summed in the 总计 row; a 表达式列
-- computes from FieldExpress. InitDebt is the opening debt at the start of the range, AddSum what adds to a debt, SubSum and PaySum
-- what takes from it.
INSERT INTO Stru_Rpt_Debt_SaleClient (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'ClientName', N'客户名称', N'主键列', 160, 0, NULL, 'System.String', NULL, 1, 0), (2, 'SalesPerson', N'业务员', N'一般列', 70, 0, NULL, 'System.String', NULL, 2, 0),
 (3, 'InitDebt', N'期初欠款', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 3, 1), (4, 'AddSum', N'本期定单金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 4, 1),
 (5, 'SubSum', N'本期扣减', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 5, 1), (6, 'PaySum', N'本期收款', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 6, 1),
 (7, 'DebtSum', N'期末欠款', N'表达式列', 90, 2, 'n2', 'System.Double', 'InitDebt+AddSum-SubSum-PaySum', 7, 0)
GO
INSERT INTO Stru_Rpt_Debt_SaleProduct SELECT * FROM Stru_Rpt_Debt_SaleClient
GO
UPDATE Stru_Rpt_Debt_SaleProduct SET FieldCaption=N'本期出库金额' WHERE FieldName='AddSum'
GO
INSERT INTO Stru_Rpt_Debt_BuyClient (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'ClientName', N'供应商', N'主键列', 160, 0, NULL, 'System.String', NULL, 1, 0), (2, 'InitDebt', N'期初欠款', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 2, 1),
 (3, 'AddSum', N'本期入库', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 3, 1), (4, 'SubSum', N'本期退货', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 4, 1),
 (5, 'PaySum', N'本期付款', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 5, 1),
 (6, 'DebtSum', N'期末欠款', N'表达式列', 90, 2, 'n2', 'System.Double', 'InitDebt+AddSum-SubSum-PaySum', 6, 0)
GO
INSERT INTO Stru_Rpt_Produce_Jiagong (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'ClientName', N'加工单位', N'主键列', 160, 0, NULL, 'System.String', NULL, 1, 0), (2, 'InitDebt', N'期初欠款', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 2, 1),
 (3, 'YsSum', N'印刷发外', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 3, 1), (4, 'YhSum', N'印后发外', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 4, 1),
 (5, 'YqSum', N'输出', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 5, 1), (6, 'PaySum', N'本期付款', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 6, 1),
 (7, 'DebtSum', N'期末欠款', N'表达式列', 90, 2, 'n2', 'System.Double', 'InitDebt+YsSum+YhSum+YqSum-PaySum', 7, 0)
GO
INSERT INTO Stru_Rpt_Saleidt_Client (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'ClientName', N'客户名称', N'主键列', 160, 0, NULL, 'System.String', NULL, 1, 0), (2, 'SalesPerson', N'业务员', N'一般列', 70, 0, NULL, 'System.String', NULL, 2, 0),
 (3, 'IdtCount', N'定单数', N'一般列', 60, 2, 'n0', 'System.Double', NULL, 3, 1), (4, 'GoodsAmount', N'数量', N'一般列', 80, 2, 'n0', 'System.Double', NULL, 4, 1),
 (5, 'GoodsSum', N'定单金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 5, 1), (6, 'ChkSum', N'已审核金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 6, 1)
GO
INSERT INTO Stru_Rpt_Produce_Wage (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'EmployeName', N'员工', N'主键列', 90, 0, NULL, 'System.String', NULL, 1, 0), (2, 'DepTopID', N'部门', N'一般列', 90, 0, NULL, 'System.String', NULL, 2, 0),
 (3, 'WorkAmount', N'数量', N'一般列', 80, 2, 'n0', 'System.Double', NULL, 3, 1), (4, 'WorkSum', N'工资', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 4, 1)
GO
INSERT INTO Stru_Rpt_Buy_Goods (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'GoodsName', N'材料名称', N'主键列', 160, 0, NULL, 'System.String', NULL, 1, 0), (2, 'GoodsSysID', N'类别', N'一般列', 80, 0, NULL, 'System.String', NULL, 2, 0),
 (3, 'GoodsMetering', N'单位', N'一般列', 40, 0, NULL, 'System.String', NULL, 3, 0), (4, 'InAmount', N'入库数量', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 4, 0),
 (5, 'InSum', N'入库金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 5, 1), (6, 'BackAmount', N'退货数量', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 6, 0),
 (7, 'BackSum', N'退货金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 7, 1), (8, 'NetSum', N'采购净额', N'表达式列', 90, 2, 'n2', 'System.Double', 'InSum-BackSum', 8, 0)
GO
INSERT INTO Stru_Rpt_GoodsStore_Buy (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'GoodsName', N'材料名称', N'主键列', 160, 0, NULL, 'System.String', NULL, 1, 0), (2, 'GoodsSysID', N'类别', N'一般列', 80, 0, NULL, 'System.String', NULL, 2, 0),
 (3, 'GoodsMetering', N'单位', N'一般列', 40, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsPrice', N'单价', N'一般列', 70, 2, 'n4', 'System.Double', NULL, 4, 0),
 (5, 'IniAmount', N'期初数量', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 5, 0), (6, 'InAmount', N'本期入库', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 6, 0),
 (7, 'OutAmount', N'本期出库', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 7, 0), (8, 'GoodsCurAmount', N'期末数量', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 8, 0),
 (9, 'GoodsCurSum', N'库存金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 9, 1)
GO
-- Twelve months of a year: the items of the profit table, or the items (presses) of an order detail table
INSERT INTO Stru_RptCom_Month (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'ItemName', N'项目', N'主键列', 120, 0, NULL, 'System.String', NULL, 1, 0), (2, 'Month1', N'一月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 2, 1),
 (3, 'Month2', N'二月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 3, 1), (4, 'Month3', N'三月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 4, 1),
 (5, 'Month4', N'四月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 5, 1), (6, 'Month5', N'五月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 6, 1),
 (7, 'Month6', N'六月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 7, 1), (8, 'Month7', N'七月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 8, 1),
 (9, 'Month8', N'八月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 9, 1), (10, 'Month9', N'九月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 10, 1),
 (11, 'Month10', N'十月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 11, 1), (12, 'Month11', N'十一月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 12, 1),
 (13, 'Month12', N'十二月', N'一般列', 75, 2, 'n2', 'System.Double', NULL, 13, 1), (14, 'YearSum', N'全年', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 14, 1)
GO
-- Ledgers: an opening row, the documents and payments of the range by date, and the balance after each
INSERT INTO Stru_RptDtl_SaleIndent (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'AccSub', N'摘要', N'一般列', 80, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsName', N'印件名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsAmount', N'数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 5, 0), (6, 'GoodsPrice', N'单价', N'一般列', 70, 2, 'n4', 'System.Double', NULL, 6, 0),
 (7, 'AddSum', N'应收金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 7, 1), (8, 'SubSum', N'扣减金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 8, 1),
 (9, 'PaySum', N'收款金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 9, 1), (10, 'DebtSum', N'余额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 10, 0)
GO
INSERT INTO Stru_RptDtl_BuyGoods (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'AccSub', N'摘要', N'一般列', 80, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsName', N'材料名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsMetering', N'单位', N'一般列', 40, 0, NULL, 'System.String', NULL, 5, 0), (6, 'GoodsAmount', N'数量', N'一般列', 70, 2, 'n2', 'System.Double', NULL, 6, 0),
 (7, 'GoodsPrice', N'单价', N'一般列', 70, 2, 'n4', 'System.Double', NULL, 7, 0), (8, 'AddSum', N'入库金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 8, 1),
 (9, 'SubSum', N'退货金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 9, 1), (10, 'PaySum', N'付款金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 10, 1),
 (11, 'DebtSum', N'余额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 11, 0)
GO
-- Each approved order's revenue against what was spent on it (documents and piece wages that name it)
INSERT INTO Stru_RptDtl_SaleCost (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'定单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'下单日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsName', N'印件名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsAmount', N'数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 5, 0), (6, 'GoodsSum', N'定单金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 6, 1),
 (7, 'MaterialSum', N'领料', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 7, 1), (8, 'WjgSum', N'发外加工', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 8, 1),
 (9, 'YqSum', N'输出', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 9, 1), (10, 'ShejiSum', N'设计', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 10, 1),
 (11, 'WageSum', N'计件工资', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 11, 1),
 (12, 'CostSum', N'成本合计', N'表达式列', 90, 2, 'n2', 'System.Double', 'MaterialSum+WjgSum+YqSum+ShejiSum+WageSum', 12, 0),
 (13, 'ProfitSum', N'毛利', N'表达式列', 90, 2, 'n2', 'System.Double', 'GoodsSum-CostSum', 13, 0)
GO
