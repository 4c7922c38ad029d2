-- Order statistics and production windows: frmSaleIdtTj, frmSaleDtlTj, frmQueryGdData, frmDayWage, frmPaiBan, frmQueryJitaiTime,
-- frmGdJdque, frmGdJdSetQue.
-- The progress marks a user with P92 sets by hand on an order (frmGdJdSetQue: IdtJdMark, with who and when)
INSERT INTO _EnumClass (EnumId, EnumName, EnumItem, FixName, Tag1) VALUES
 (2601, N'定单进度', N'待生产', 0, 0), (2602, N'定单进度', N'印前制作', 0, 0), (2603, N'定单进度', N'印刷', 0, 0), (2604, N'定单进度', N'印后加工', 0, 0),
 (2605, N'定单进度', N'质检包装', 0, 0), (2606, N'定单进度', N'待交货', 0, 0), (2607, N'定单进度', N'暂停', 0, 0)
GO
INSERT INTO Stru_Idt_SaleIndent (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldVisible, FieldWidth, FieldVisibleL4, FieldAlignment, FieldFormatString, FieldSourceFieldName, FieldSourceTableName) VALUES
 (55, 'IdtJdMark', N'进度标记', N'枚举列', 0, 80, 0, 0, NULL, 'EnumItem', N'定单进度'), (56, 'IdtJdPerson', N'标记人', N'一般列', 0, 60, 0, 0, NULL, NULL, NULL),
 (57, 'IdtJdTime', N'标记时间', N'一般列', 0, 110, 0, 0, 'yyyy-MM-dd HH:mm', NULL, NULL)
GO
-- Order header layouts: L2 the progress list of frmGdJdSetQue (only the mark is editable), L3 the order columns beside the lines
-- that frmPaiBan schedules
UPDATE Stru_Idt_SaleIndent SET FieldWidthL2=FieldWidth, FieldWidthL3=FieldWidth,
 FieldVisibleL2=CASE WHEN FieldName IN ('SelfNumber', 'BillDate', 'ClientName', 'GoodsName', 'GoodsAmount', 'GoodsComDate', 'IdtChecked', 'IdtKdsjEnd', 'IdtKscEnd',
  'IdtKdEnd', 'IdtKcgdEnd', 'IdtLlEnd', 'IdtFwKd', 'GoodsInAmount', 'GoodsOutAmount', 'IdtJiaoHuoEnd', 'idtJZFinish', 'IdtJdMark', 'IdtJdPerson', 'IdtJdTime') THEN 1 ELSE 0 END,
 FieldVisibleL3=CASE WHEN FieldName IN ('SelfNumber', 'ClientName', 'GoodsName', 'GoodsAmount', 'GoodsComDate', 'IdtIsJiaJi') THEN 1 ELSE 0 END,
 FieldAllowModifyL2=CASE WHEN FieldName='IdtJdMark' THEN 1 ELSE 0 END
GO
-- Order line layouts: L2 the schedule of frmPaiBan (press and date editable); FieldPrnFront sums a column in frmQueryGdData's total row
UPDATE Stru_Idt_SaleIndent_PaperDtl SET FieldWidthL2=FieldWidth,
 FieldVisibleL2=CASE WHEN FieldName IN ('UnitBillDate', 'UnitName', 'UnitPaperName', 'UnitPaperTotal', 'UnitYinSe', 'UnitYsFangshi', 'UnitJiTai', 'UnitBeizhu') THEN 1 ELSE 0 END,
 FieldAllowModifyL2=CASE WHEN FieldName IN ('UnitBillDate', 'UnitJiTai') THEN 1 ELSE 0 END,
 FieldPrnFront=CASE WHEN FieldName IN ('UnitPaperTotal', 'UnitPaperDaTotal', 'UnitPaperSum', 'UnitSum') THEN 1 ELSE 0 END
GO
UPDATE Stru_Idt_SaleIndent_YhDtl SET FieldWidthL2=FieldWidth,
 FieldVisibleL2=CASE WHEN FieldName IN ('UnitBillDate', 'UnitName', 'UnitItem', 'UnitAmount', 'UnitMetering', 'UnitBeizhu') THEN 1 ELSE 0 END,
 FieldAllowModifyL2=CASE WHEN FieldName='UnitBillDate' THEN 1 ELSE 0 END, FieldPrnFront=CASE WHEN FieldName IN ('UnitAmount', 'UnitSum') THEN 1 ELSE 0 END
GO
UPDATE Stru_Idt_SaleIndent_YqDtl SET FieldPrnFront=1 WHERE FieldName IN ('UnitAmount', 'UnitSum')
GO
UPDATE Stru_Idt_SaleIndent_OtherDtl SET FieldPrnFront=1 WHERE FieldName='UnitSum'
GO
-- The reports (frmRptBase): built in FieldCreateSort order, the 主键列 carries 总计, FieldPrnFront columns are summed
INSERT INTO Stru_Rpt_SaleIdtTj (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'定单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'下单日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'SalesPerson', N'业务员', N'一般列', 60, 0, NULL, 'System.String', NULL, 3, 0), (4, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsName', N'印件名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 5, 0), (6, 'GoodsAmount', N'数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 6, 1),
 (7, 'GoodsMetering', N'单位', N'一般列', 40, 0, NULL, 'System.String', NULL, 7, 0), (8, 'GoodsPrice', N'单价', N'一般列', 60, 2, 'n4', 'System.Double', NULL, 8, 0),
 (9, 'GoodsSum', N'金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 9, 1), (10, 'IdtChecked', N'已审核', N'一般列', 50, 1, NULL, 'System.Boolean', NULL, 10, 0),
 (11, 'IdtKdEnd', N'已开工单', N'一般列', 50, 1, NULL, 'System.Boolean', NULL, 11, 0), (12, 'GoodsInAmount', N'入库数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 12, 1),
 (13, 'GoodsOutAmount', N'出库数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 13, 1), (14, 'IdtJiaoHuoEnd', N'已交货', N'一般列', 50, 1, NULL, 'System.Boolean', NULL, 14, 0),
 (15, 'idtJZFinish', N'已结帐', N'一般列', 50, 1, NULL, 'System.Boolean', NULL, 15, 0)
GO
-- Each order against what its lines add up to, by class
INSERT INTO Stru_Rpt_SaleDtlTj (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'定单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'BillDate', N'下单日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsName', N'印件名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsAmount', N'数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 5, 1), (6, 'PaperSum', N'纸张金额', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 6, 1),
 (7, 'YsSum', N'印刷金额', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 7, 1), (8, 'YqSum', N'印前金额', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 8, 1),
 (9, 'YhSum', N'印后金额', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 9, 1), (10, 'OtherSum', N'其他金额', N'一般列', 80, 2, 'n2', 'System.Double', NULL, 10, 1),
 (11, 'DtlSum', N'明细合计', N'表达式列', 90, 2, 'n2', 'System.Double', 'PaperSum+YsSum+YqSum+YhSum+OtherSum', 11, 0),
 (12, 'GoodsSum', N'定单金额', N'一般列', 90, 2, 'n2', 'System.Double', NULL, 12, 1)
GO
-- The scheduled print lines of each press
INSERT INTO Stru_Rpt_JitaiTime (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'UnitJiTai', N'机台', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'UnitBillDate', N'排产日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 2, 0),
 (3, 'SelfNumber', N'定单号', N'一般列', 100, 0, NULL, 'System.String', NULL, 3, 0), (4, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'GoodsName', N'印件名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 5, 0), (6, 'GoodsComDate', N'交货日期', N'一般列', 80, 0, NULL, 'System.String', NULL, 6, 0),
 (7, 'UnitName', N'部件', N'一般列', 60, 0, NULL, 'System.String', NULL, 7, 0), (8, 'UnitPaperName', N'纸张名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 8, 0),
 (9, 'UnitPaperTotal', N'印张数', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 9, 1), (10, 'UnitYinSe', N'印色', N'一般列', 50, 0, NULL, 'System.String', NULL, 10, 0),
 (11, 'UnitBeizhu', N'备注', N'一般列', 120, 0, NULL, 'System.String', NULL, 11, 0)
GO
-- Each order's steps (its pre-press items, its printing, its post-press items) against the work the daily reports give to them
INSERT INTO Stru_Rpt_GdJd (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWidth, FieldAlignment, FieldFormatString, FieldDataKind, FieldExpress, FieldCreateSort, FieldPrnFront) VALUES
 (1, 'SelfNumber', N'定单号', N'主键列', 100, 0, NULL, 'System.String', NULL, 1, 0), (2, 'ClientName', N'客户名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 2, 0),
 (3, 'GoodsName', N'印件名称', N'一般列', 140, 0, NULL, 'System.String', NULL, 3, 0), (4, 'GoodsComDate', N'交货日期', N'一般列', 80, 0, NULL, 'System.String', NULL, 4, 0),
 (5, 'StepKind', N'类别', N'一般列', 50, 0, NULL, 'System.String', NULL, 5, 0), (6, 'StepName', N'工序', N'一般列', 90, 0, NULL, 'System.String', NULL, 6, 0),
 (7, 'UnitBillDate', N'排产日期', N'一般列', 80, 0, 'yyyy-MM-dd', 'System.DateTime', NULL, 7, 0), (8, 'StepAmount', N'数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 8, 0),
 (9, 'DoneAmount', N'完成数量', N'一般列', 70, 2, 'n0', 'System.Double', NULL, 9, 0),
 (10, 'LeftAmount', N'未完成', N'表达式列', 70, 2, 'n0', 'System.Double', 'StepAmount-DoneAmount', 10, 0)
GO
