-- Document query (frmQueryForm) and modify (frmFindToModify) windows.
-- The lists show the header layout's part 0 (a header row per detail line in the query): the tick of the settlement picker stays out.
UPDATE Stru_Idt_GoodsIn SET FieldVisible=0 WHERE FieldName='IsSelect'
GO
UPDATE Stru_Idt_ProductOut SET FieldVisible=0 WHERE FieldName='IsSelect'
GO
-- FieldPrnFront on a grid layout: the column is summed in the query's total row (as in the reports)
UPDATE Stru_Idt_BuyForm_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsTransSum', 'GoodsSum')
GO
UPDATE Stru_Idt_GoodsIn_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsTransSum', 'GoodsSum')
GO
UPDATE Stru_Idt_GoodsInOut_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsSum')
GO
UPDATE Stru_Idt_GoodsLose_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsSum')
GO
UPDATE Stru_Idt_GoodsOut_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsSum')
GO
UPDATE Stru_Idt_SelfGoodsIn_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsSum')
GO
UPDATE Stru_Idt_PdtQuality_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'FakuanSum')
GO
UPDATE Stru_Idt_ProductIn_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsSum')
GO
UPDATE Stru_Idt_ProductOut_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('GoodsAmount', 'GoodsSum')
GO
UPDATE Stru_Idt_Sheji_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('UnitAmount', 'UnitSum')
GO
UPDATE Stru_Idt_Wjg_Ys_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('UnitPaperTotal', 'UnitPaperSum', 'UnitYsSum', 'UnitSum')
GO
UPDATE Stru_Idt_Wjg_Yh_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('UnitAmount', 'UnitSum')
GO
UPDATE Stru_Idt_YqPutOut_Dtl SET FieldPrnFront=1 WHERE FieldName IN ('UnitAmount', 'UnitSum')
GO
UPDATE Stru_DayReport_Wage SET FieldPrnFront=1 WHERE FieldName IN ('WorkAmount', 'WorkSum')
GO
-- The vouchers (no detail table), as frmPay and frmPyCost enter them
INSERT INTO Stru_Pay_Sale (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldVisible, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'单号', N'一般列', 100, 0, NULL, 1, 0), (2, 'BillDate', N'日期', N'日期列', 90, 0, 'yyyy-MM-dd', 1, 0),
 (3, 'ClientName', N'付款单位', N'一般列', 140, 0, NULL, 1, 0), (4, 'SalesPerson', N'业务员', N'一般列', 70, 0, NULL, 1, 0),
 (5, 'PaySum', N'收款金额', N'数据列', 90, 2, 'n2', 1, 1), (6, 'RecedeSum', N'扣减金额', N'数据列', 80, 2, 'n2', 1, 1),
 (7, 'PayMethod', N'付款方式', N'一般列', 70, 0, NULL, 1, 0), (8, 'TicketMode', N'开票方式', N'一般列', 70, 0, NULL, 1, 0),
 (9, 'TicketNumber', N'发票号码', N'一般列', 90, 0, NULL, 1, 0), (10, 'IndentNumber', N'定单/出库单号', N'一般列', 100, 0, NULL, 1, 0),
 (11, 'AccSub', N'会计科目', N'一般列', 80, 0, NULL, 1, 0), (12, 'AccMemo1', N'备注', N'备注列', 140, 0, NULL, 1, 0),
 (13, 'BankName', N'银行', N'一般列', 100, 0, NULL, 0, 0), (14, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, 1, 0)
GO
INSERT INTO Stru_Pay_Buy SELECT * FROM Stru_Pay_Sale WHERE FieldName NOT IN ('SalesPerson', 'RecedeSum')
GO
UPDATE Stru_Pay_Buy SET FieldCaption=CASE FieldName WHEN 'ClientName' THEN N'收款单位' WHEN 'PaySum' THEN N'付款金额' ELSE N'入库单号' END
 WHERE FieldName IN ('ClientName', 'PaySum', 'IndentNumber')
GO
INSERT INTO Stru_Pay_Other SELECT * FROM Stru_Pay_Buy
GO
UPDATE Stru_Pay_Other SET FieldCaption=N'外加工单号' WHERE FieldName='IndentNumber'
GO
INSERT INTO Stru_Pay_Cost (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'单号', N'一般列', 100, 0, NULL, 0), (2, 'BillDate', N'发生日期', N'日期列', 90, 0, 'yyyy-MM-dd', 0),
 (3, 'SalesPerson', N'业务员', N'一般列', 70, 0, NULL, 0), (4, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 0),
 (5, 'PaySum', N'发生金额', N'数据列', 90, 2, 'n2', 1), (6, 'PayMethod', N'付款方式', N'一般列', 70, 0, NULL, 0),
 (7, 'TicketMode', N'开票方式', N'一般列', 70, 0, NULL, 0), (8, 'TicketNumber', N'发票号码', N'一般列', 90, 0, NULL, 0),
 (9, 'Jsrperson', N'经手人', N'一般列', 70, 0, NULL, 0), (10, 'AccSub', N'科目名称', N'一般列', 80, 0, NULL, 0),
 (11, 'AccMemo1', N'备注', N'备注列', 140, 0, NULL, 0), (12, 'WritePerson', N'制单', N'一般列', 70, 0, NULL, 0)
GO
INSERT INTO Stru_Pay_InCome SELECT * FROM Stru_Pay_Cost
GO
