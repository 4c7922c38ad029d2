-- Sales orders and work orders (frmFindToChk, frmTypeINHt, frmTypeINPro, frmImSidtForGd, frmFindProduct; Module10).
-- The order header: the defaults of a new order (AddIniRowFromStrDt) and the columns of the order lists (layout 0:
-- frmFindToChk, frmImSidtForGd, frmFindProduct). FieldVisibleL4/FieldWidthL4/FieldAllowModifyL1: frmSelJZ's list of
-- orders to settle, where the ticks (IsSelect) and the settled mark (idtJZFinish) are editable.
INSERT INTO Stru_Idt_SaleIndent (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWhatPart, FieldVisible, FieldWidth, FieldVisibleL4, FieldWidthL4, FieldAllowModifyL1, FieldAlignment, FieldFormatString) VALUES
 (1, 'IsSelect', N'选择', N'是否列', NULL, 0, 40, 1, 40, 1, 1, NULL), (2, 'SelfNumber', N'定单号', N'一般列', N'公共部分', 1, 100, 1, 100, 0, 0, NULL),
 (3, 'CalcNumber', N'报价单号', N'一般列', N'公共部分', 0, 100, 0, 80, 0, 0, NULL), (4, 'BillDate', N'下单日期', N'日期列', N'公共部分', 1, 90, 1, 90, 0, 0, 'yyyy-MM-dd'),
 (5, 'WritePerson', N'制单', N'一般列', N'公共部分', 1, 60, 0, 80, 0, 0, NULL), (6, 'WriteGDPerson', N'开工单人', N'一般列', N'公共部分', 1, 60, 0, 80, 0, 0, NULL),
 (7, 'CheckPerson', N'审核人', N'一般列', N'公共部分', 1, 60, 0, 80, 0, 0, NULL), (8, 'IdtChkTime', N'审核时间', N'一般列', N'公共部分', 0, 110, 0, 80, 0, 0, 'yyyy-MM-dd HH:mm'),
 (9, 'SalesPerson', N'业务员', N'一般列', N'公共部分', 1, 60, 1, 70, 0, 0, NULL), (10, 'ClientName', N'客户名称', N'一般列', N'公共部分', 1, 140, 1, 140, 0, 0, NULL),
 (11, 'ClientLxr', N'联系人', N'一般列', N'公共部分', 0, 70, 0, 80, 0, 0, NULL), (12, 'ClientPhone', N'电话', N'一般列', N'公共部分', 0, 100, 0, 80, 0, 0, NULL),
 (13, 'GoodsName', N'印件名称', N'一般列', N'公共部分', 1, 140, 1, 140, 0, 0, NULL), (14, 'GoodsSysID', N'产品类别', N'一般列', N'公共部分', 0, 70, 0, 80, 0, 0, NULL),
 (15, 'GoodsVersion', N'号码', N'一般列', N'公共部分', 0, 80, 0, 80, 0, 0, NULL), (16, 'GoodsCountry', N'成品尺寸', N'一般列', N'公共部分', 1, 60, 0, 80, 0, 0, NULL),
 (17, 'GoodsAmount', N'数量', N'数据列', N'公共部分', 1, 70, 1, 70, 0, 2, 'n0'), (18, 'GoodsMetering', N'单位', N'一般列', N'公共部分', 1, 40, 1, 40, 0, 0, NULL),
 (19, 'GoodsPrice', N'单价', N'数据列', N'公共部分', 0, 70, 1, 70, 0, 2, 'n4'), (20, 'GoodsSum', N'金额', N'数据列', N'公共部分', 1, 90, 1, 90, 0, 2, 'n2'),
 (21, 'GoodsComDate', N'交货日期', N'一般列', N'公共部分', 1, 80, 0, 80, 0, 0, NULL), (22, 'GoodsPakMethod', N'装订方式', N'一般列', N'公共部分', 0, 80, 0, 80, 0, 0, NULL),
 (23, 'GoodsTransMethod', N'运输方式', N'一般列', N'公共部分', 0, 80, 0, 80, 0, 0, NULL), (24, 'GoodsFkYaoqiu', N'付款要求', N'一般列', N'公共部分', 0, 80, 0, 80, 0, 0, NULL),
 (25, 'GoodsYaoqiu', N'质量要求', N'备注列', N'公共部分', 0, 120, 0, 80, 0, 0, NULL), (26, 'GoodsHetongId', N'合同号', N'一般列', N'公共部分', 0, 80, 0, 80, 0, 0, NULL),
 (27, 'GoodsMemo1', N'工单备注', N'备注列', N'公共部分', 0, 120, 0, 80, 0, 0, NULL), (28, 'GoodsMemoYs', N'印刷备注', N'备注列', N'公共部分', 0, 120, 0, 80, 0, 0, NULL),
 (29, 'GoodsMemoDd', N'定单备注', N'备注列', N'公共部分', 0, 120, 0, 80, 0, 0, NULL), (30, 'UsePaperLx', N'用纸类型', N'数据列', N'公共部分', 0, 50, 0, 80, 0, 0, NULL),
 (31, 'GoodsPaperSum', N'纸张金额', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'), (32, 'GoodsYqSum', N'印前金额', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'),
 (33, 'GoodsYsSum', N'印刷金额', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'), (34, 'GoodsYhSum', N'印后金额', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'),
 (35, 'GoodsBanSum', N'平衡金额', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'), (36, 'GoodsSaleSum', N'业务费', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'),
 (37, 'GoodsTransSum', N'运费', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'), (38, 'GoodsTaxSum', N'税金', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'),
 (39, 'GoodsOtherSum', N'其他费用', N'数据列', N'公共部分', 0, 80, 0, 80, 0, 2, 'n2'), (40, 'GoodsInAmount', N'入库数量', N'数据列', N'公共部分', 0, 70, 0, 80, 0, 2, 'n0'),
 (41, 'GoodsOutAmount', N'出库数量', N'数据列', N'公共部分', 0, 70, 0, 80, 0, 2, 'n0'), (42, 'IdtChecked', N'已审核', N'是否列', N'公共部分', 1, 50, 0, 50, 0, 1, NULL),
 (43, 'IdtIsJiaJi', N'加急', N'是否列', N'公共部分', 1, 40, 0, 50, 0, 1, NULL), (44, 'IdtIsJIaYin', N'加印', N'是否列', N'公共部分', 0, 40, 0, 50, 0, 1, NULL),
 (45, 'IdtNeedHeBan', N'合版', N'是否列', N'公共部分', 0, 40, 0, 50, 0, 1, NULL), (46, 'IdtAllFw', N'整单发外', N'是否列', N'公共部分', 0, 50, 0, 50, 0, 1, NULL),
 (47, 'IdtKdEnd', N'已开工单', N'是否列', N'公共部分', 1, 50, 0, 50, 0, 1, NULL), (48, 'IdtKcgdEnd', N'已开采购单', N'是否列', N'公共部分', 0, 50, 0, 50, 0, 1, NULL),
 (49, 'IdtLlEnd', N'已领料', N'是否列', N'公共部分', 0, 50, 0, 50, 0, 1, NULL), (50, 'IdtFwKd', N'已开发外单', N'是否列', N'公共部分', 0, 50, 0, 50, 0, 1, NULL),
 (51, 'IdtKdsjEnd', N'已开设计单', N'是否列', N'公共部分', 0, 50, 0, 50, 0, 1, NULL), (52, 'IdtKscEnd', N'已开输出单', N'是否列', N'公共部分', 0, 50, 0, 50, 0, 1, NULL),
 (53, 'IdtJiaoHuoEnd', N'已交货', N'是否列', N'公共部分', 0, 50, 0, 50, 0, 1, NULL), (54, 'idtJZFinish', N'已结帐', N'是否列', NULL, 0, 50, 1, 50, 1, 1, NULL)
GO
-- The lines of an order as frmTypeINPro edits them: layout 0 is its costing view, L1 its work-order view (the default),
-- which PrnProduceForm prints (visible widths within 1025 paper, 470 pre-press, 525 post-press). FieldDefault gives a
-- new line its values (AddIniRowFromStrDt: frmTypeINPro, Module10, frmFindProduct); the save computes from the numbers.
INSERT INTO Stru_Idt_SaleIndent_PaperDtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAllowModify, FieldVisibleL1, FieldWidthL1, FieldAllowModifyL1, FieldAlignment, FieldFormatString, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, 0, 40, 0, 2, NULL, NULL, NULL, NULL), (2, 'SelfNumber', N'定单号', N'一般列', NULL, 0, 100, 0, 0, 100, 0, 0, NULL, NULL, NULL, NULL),
 (3, 'IsSelect', N'选择', N'是否列', NULL, 0, 40, 0, 0, 40, 0, 1, NULL, NULL, NULL, NULL), (4, 'UnitBillDate', N'排产日期', N'日期列', NULL, 0, 80, 0, 0, 80, 0, 0, 'yyyy-MM-dd', NULL, NULL, NULL),
 (5, 'UnitName', N'部件', N'一般列', NULL, 1, 60, 1, 1, 60, 1, 0, NULL, NULL, NULL, NULL), (6, 'GoodsTopID', N'纸张类别', N'一般列', NULL, 1, 70, 0, 0, 70, 0, 0, NULL, NULL, NULL, NULL),
 (7, 'UnitPaperName', N'纸张名称', N'一般列', NULL, 1, 140, 0, 1, 130, 0, 0, NULL, NULL, NULL, NULL), (8, 'UnitIniSize', N'纸度开数', N'数据列', '0', 1, 40, 0, 0, 40, 0, 2, NULL, NULL, NULL, NULL),
 (9, 'UnitPaperSizeX', N'宽(mm)', N'数据列', '0', 1, 45, 0, 0, 45, 0, 2, NULL, NULL, NULL, NULL), (10, 'UnitPaperSizeY', N'长(mm)', N'数据列', '0', 1, 45, 0, 0, 45, 0, 2, NULL, NULL, NULL, NULL),
 (11, 'UnitPaperWeight', N'克重', N'数据列', '0', 1, 40, 0, 0, 40, 0, 2, NULL, NULL, NULL, NULL), (12, 'UnitPaperPriceD', N'吨价', N'数据列', '0', 1, 55, 1, 0, 55, 0, 2, NULL, NULL, NULL, NULL),
 (13, 'UnitPaperPrice', N'纸张单价', N'数据列', '0', 1, 55, 1, 0, 55, 0, 2, 'n3', NULL, NULL, NULL), (14, 'UnitVersion', N'成品开数', N'数据列', '16', 0, 40, 0, 1, 40, 1, 2, NULL, NULL, NULL, NULL),
 (15, 'UnitPshu', N'P数', N'数据列', '1', 0, 35, 0, 1, 35, 1, 2, NULL, NULL, NULL, NULL), (16, 'UnitYZVersion', N'印张开数', N'数据列', '2', 0, 40, 0, 1, 40, 1, 2, NULL, NULL, NULL, NULL),
 (17, 'UnitPaperAmount', N'正数', N'数据列', '0', 0, 60, 0, 1, 60, 1, 2, 'n0', NULL, NULL, NULL), (18, 'UnitPaperFang', N'放数', N'数据列', '0', 0, 50, 0, 1, 50, 1, 2, 'n0', NULL, NULL, NULL),
 (19, 'UnitPaperTotal', N'印张数', N'数据列', '0', 1, 60, 0, 1, 60, 0, 2, 'n0', NULL, NULL, NULL), (20, 'UnitPaperDaTotal', N'用纸数', N'数据列', '0', 1, 60, 0, 1, 60, 0, 2, NULL, NULL, NULL, NULL),
 (21, 'UnitPaperDaZhang', N'用纸(令)', N'数据列', '0', 0, 60, 0, 0, 60, 0, 2, NULL, NULL, NULL, NULL), (22, 'UnitPaperZL', N'自来纸', N'是否列', NULL, 1, 45, 1, 1, 45, 1, 1, NULL, NULL, NULL, NULL),
 (23, 'UnitPaperWjg', N'发外', N'是否列', NULL, 0, 40, 0, 1, 40, 1, 1, NULL, NULL, NULL, NULL), (24, 'UnitPaperSum', N'纸张金额', N'数据列', '0', 1, 70, 0, 0, 70, 0, 2, 'n2', NULL, NULL, NULL),
 (25, 'UnitJiTai', N'机台', N'档案列', NULL, 0, 90, 0, 1, 90, 1, 0, NULL, 'MachineName', 'Arc_MachineTop', N' WHERE MachineTopID=N''印刷设备'' ORDER BY MachineName'),
 (26, 'UnitYinshu', N'印数', N'数据列', '0', 0, 50, 0, 0, 50, 0, 2, 'n0', NULL, NULL, NULL), (27, 'UnitYinSe', N'印色', N'一般列', NULL, 0, 50, 0, 1, 50, 1, 0, NULL, NULL, NULL, NULL),
 (28, 'UnitZhuanSe', N'专色', N'一般列', NULL, 0, 50, 0, 1, 50, 1, 0, NULL, NULL, NULL, NULL), (29, 'UnitYsFangshi', N'印刷方式', N'一般列', NULL, 0, 60, 0, 1, 60, 1, 0, NULL, NULL, NULL, NULL),
 (30, 'UnitYSZdsf', N'每套印费', N'数据列', '0', 1, 60, 1, 0, 60, 0, 2, 'n2', NULL, NULL, NULL), (31, 'UnitPSTaoShu', N'套数', N'数据列', '0', 1, 40, 1, 1, 40, 1, 2, NULL, NULL, NULL, NULL),
 (32, 'UnitPSbanShu', N'版数', N'数据列', '0', 0, 40, 0, 1, 40, 1, 2, NULL, NULL, NULL, NULL), (33, 'UnitBeizhu', N'备注', N'备注列', NULL, 0, 90, 0, 1, 75, 1, 0, NULL, NULL, NULL, NULL),
 (34, 'UnitMetering', N'单位', N'一般列', N'张', 0, 40, 0, 0, 40, 0, 0, NULL, NULL, NULL, NULL), (35, 'UnitSum', N'印刷金额', N'数据列', '0', 1, 70, 1, 0, 70, 0, 2, 'n2', NULL, NULL, NULL)
GO
INSERT INTO Stru_Idt_SaleIndent_YqDtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAllowModify, FieldVisibleL1, FieldWidthL1, FieldAllowModifyL1, FieldAlignment, FieldFormatString, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, 0, 40, 0, 2, NULL, NULL, NULL, NULL), (2, 'SelfNumber', N'定单号', N'一般列', NULL, 0, 100, 0, 0, 100, 0, 0, NULL, NULL, NULL, NULL),
 (3, 'IsSelect', N'选择', N'是否列', NULL, 0, 40, 0, 0, 40, 0, 1, NULL, NULL, NULL, NULL), (4, 'UnitName', N'部件', N'一般列', NULL, 1, 50, 1, 1, 50, 1, 0, NULL, NULL, NULL, NULL),
 (5, 'UnitItem', N'项目', N'档案列', NULL, 1, 80, 1, 1, 80, 1, 0, NULL, 'ProcessName', 'YinQian_Process', ' ORDER BY Sys_RecordNo'),
 (6, 'UnitPsName', N'版材', N'档案列', NULL, 1, 80, 1, 1, 90, 1, 0, NULL, 'GoodsName', 'GoodsArc_Buy', N' WHERE GoodsTopID=N''版材'' ORDER BY GoodsName'),
 (7, 'UnitWjg', N'发外', N'是否列', NULL, 1, 40, 1, 1, 40, 1, 1, NULL, NULL, NULL, NULL), (8, 'UnitYZVersion', N'印张开数', N'数据列', '0', 0, 40, 0, 0, 40, 0, 2, NULL, NULL, NULL, NULL),
 (9, 'UnitAmount', N'数量', N'数据列', '0', 1, 50, 1, 1, 50, 1, 2, NULL, NULL, NULL, NULL), (10, 'UnitPrice', N'单价', N'数据列', '0', 1, 50, 1, 0, 50, 0, 2, 'n2', NULL, NULL, NULL),
 (11, 'UnitSum', N'金额', N'数据列', '0', 1, 60, 1, 0, 60, 0, 2, 'n2', NULL, NULL, NULL), (12, 'UnitBeizhu', N'备注', N'备注列', NULL, 0, 110, 0, 1, 110, 1, 0, NULL, NULL, NULL, NULL),
 (13, 'UnitMetering', N'单位', N'一般列', N'块', 1, 40, 1, 1, 40, 1, 0, NULL, NULL, NULL, NULL)
GO
INSERT INTO Stru_Idt_SaleIndent_YhDtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAllowModify, FieldVisibleL1, FieldWidthL1, FieldAllowModifyL1, FieldAlignment, FieldFormatString, FieldSourceFieldName, FieldSourceTableName, FieldExpress) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 0, 0, 40, 0, 2, NULL, NULL, NULL, NULL), (2, 'SelfNumber', N'定单号', N'一般列', NULL, 0, 100, 0, 0, 100, 0, 0, NULL, NULL, NULL, NULL),
 (3, 'IsSelect', N'选择', N'是否列', NULL, 0, 40, 0, 0, 40, 0, 1, NULL, NULL, NULL, NULL), (4, 'UnitBillDate', N'排产日期', N'日期列', NULL, 0, 80, 0, 0, 80, 0, 0, 'yyyy-MM-dd', NULL, NULL, NULL),
 (5, 'UnitName', N'部件', N'一般列', NULL, 1, 60, 1, 1, 60, 1, 0, NULL, NULL, NULL, NULL),
 (6, 'UnitItem', N'项目', N'档案列', NULL, 1, 100, 1, 1, 100, 1, 0, NULL, 'ProcessName', 'YinHou_Process', ' UNION SELECT ProcessKind FROM ZhuangDing_Process'),
 (7, 'UnitYZVersion', N'印张开数', N'数据列', '0', 0, 40, 0, 0, 40, 0, 2, NULL, NULL, NULL, NULL), (8, 'UnitAmount', N'数量', N'数据列', '0', 1, 60, 1, 1, 60, 1, 2, NULL, NULL, NULL, NULL),
 (9, 'UnitPrice', N'单价', N'数据列', '0', 1, 50, 1, 0, 50, 0, 2, 'n3', NULL, NULL, NULL), (10, 'UnitSum', N'金额', N'数据列', '0', 1, 60, 1, 0, 60, 0, 2, 'n2', NULL, NULL, NULL),
 (11, 'UnitBeizhu', N'备注', N'备注列', NULL, 0, 200, 0, 1, 200, 1, 0, NULL, NULL, NULL, NULL), (12, 'UnitMetering', N'单位', N'一般列', NULL, 1, 50, 1, 1, 50, 1, 0, NULL, NULL, NULL, NULL)
GO
INSERT INTO Stru_Idt_SaleIndent_OtherDtl (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldVisible, FieldWidth, FieldAlignment, FieldFormatString) VALUES
 (1, 'Sys_RecordNo', N'序号', N'数据列', NULL, 0, 40, 2, NULL), (2, 'SelfNumber', N'定单号', N'一般列', NULL, 0, 100, 0, NULL),
 (3, 'UnitItem', N'项目', N'一般列', NULL, 1, 80, 0, NULL), (4, 'UnitBeizhu', N'备注', N'备注列', NULL, 1, 120, 0, NULL), (5, 'UnitSum', N'金额', N'数据列', '0', 1, 80, 2, 'n2')
GO
