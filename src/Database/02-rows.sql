-- Rows the program cannot run without
-- One row per numbered document: caption and number prefix (frmTypeINx, frmTypeINHt, frmPay, frmPyCost, Module10, frmIdtInfo)
INSERT INTO _AllTables (TableID, TableEnName, TableCaption, TableIndentPre, TableNeedCheck, TableIdtKind) VALUES
 (1, 'Idt_SaleCalc', N'报价单', 'BJ', 0, N'单据'), (2, 'Idt_SaleIndent', N'销售定单', 'DD', 1, N'单据'), (3, 'Idt_ProductIn', N'成品入库单', 'CR', 0, N'单据'),
 (4, 'Idt_ProductOut', N'成品出库单', 'CC', 0, N'单据'), (5, 'Idt_Sheji', N'设计作业单', 'SJ', 0, N'单据'), (6, 'Idt_BuyForm', N'采购通知单', 'CG', 0, N'单据'),
 (7, 'Idt_GoodsIn', N'采购入库单', 'RK', 0, N'单据'), (8, 'Idt_GoodsInOut', N'采购退货单', 'TH', 0, N'单据'), (9, 'Idt_GoodsOut', N'领料出库单', 'LL', 0, N'单据'),
 (10, 'Idt_GoodsLose', N'材料报损单', 'BS', 0, N'单据'), (11, 'Idt_SelfGoodsIn', N'自带料入库单', 'ZR', 0, N'单据'), (12, 'Idt_PdtQuality', N'质量检验单', 'ZJ', 0, N'单据'),
 (13, 'Idt_Wjg_Ys', N'印刷发外通知单', 'YF', 0, N'单据'), (14, 'Idt_Wjg_Yh', N'印后发外通知单', 'HF', 0, N'单据'), (15, 'Idt_YqPutOut', N'输出通知单', 'SC', 0, N'单据'),
 (16, 'Pay_Sale', N'销售收款单', 'SK', 0, N'单据'), (17, 'Pay_Buy', N'采购付款单', 'FK', 0, N'单据'), (18, 'Pay_Other', N'外加工付款单', 'WF', 0, N'单据'),
 (19, 'Pay_Cost', N'费用单', 'FY', 0, N'单据'), (20, 'Pay_InCome', N'其他收入单', 'QS', 0, N'单据'), (21, 'DayReport_Wage', N'生产日报表', 'RB', 0, N'单据'),
 (22, 'GoodsPanDian_Buy', N'材料盘点单', 'PD', 0, N'单据')
GO
-- Settings read by position in xtID order (frmMain.GetPubVar, frmSysSet): rows 0-6 text, 7 and 9-14 switches, 8 a day count
INSERT INTO _sysShezhi (xtID, xtItem, xtValueStr, xtValueNum, xtValueBool, xtMemo) VALUES
 (1, N'单位名称', N'示例印刷有限公司', NULL, NULL, N'打印在单据和报表的抬头'),
 (2, N'单位地址', N'示例市示例路1号', NULL, NULL, NULL),
 (3, N'联系电话', '010-12345678', NULL, NULL, NULL),
 (4, N'传真号码', '010-12345679', NULL, NULL, NULL),
 (5, N'税号', '000000000000000000', NULL, NULL, NULL),
 (6, N'开户银行', N'示例银行示例支行', NULL, NULL, NULL),
 (7, N'银行帐号', '0000 0000 0000 0000', NULL, NULL, NULL),
 (8, N'自翻版按双倍印数计价', NULL, NULL, 1, N'选中：自翻版印刷按双倍印数取价格档次；不选：按双倍色数计价'),
 (9, N'单据列表显示最近天数', NULL, 30, NULL, N'列出单据时默认显示的天数'),
 (10, N'审核定单时检查客户信用额度', NULL, NULL, 0, N'超出额度的定单只能由总经理审核'),
 (11, N'材料库存按工单用料扣减', NULL, NULL, 1, N'选中：工单用纸和版材计入出库；不选：只按领料、退货、报损单计算'),
 (12, N'应收款按定单结算', NULL, NULL, 1, N'选中：按销售定单结算；不选：按成品出库单结算'),
 (13, N'工单自动带入客户联系人', NULL, NULL, 0, N'开工单时从客户档案取联系人和电话'),
 (14, N'工单打印印后项目', NULL, NULL, 1, NULL),
 (15, N'材料名称包含品牌', NULL, NULL, 1, N'自动生成纸张名称时加入品牌产地')
GO
-- Users: admin holds every right and is kept out of the user window (Tag1=1); user holds two. Password 888888, as frmUsers gives new users
INSERT INTO _AllUsers (MyUserName, MyPassWord, MyUserRole, Tag1,
 P01, P18, P19, P90, P11, P12, P13, P14, P15, P16, P17, P21, P22, P31, P32, P33, P34, P91, P311, P312, P313, P35, P36, P37, P41, P42, P43, P44, P45, P46, P47, P48, P49, P51, P52, P53, P54, P55, P56, P57, P58, P59, P510, P511, P512, P513, P514, P515, P516, P517, P518, P519, P610, P92, P61, P62, P63, P64, P65, P66, P67, P68, P69, P611, P612, P613, P71, P72, P73, P74, P75, P76, P81, P82, P83, P84, P85, P86, P87, P88)
 VALUES ('admin', '888888', N'总经理', 1, 1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1,1)
GO
INSERT INTO _AllUsers (MyUserName, MyPassWord, MyUserRole, Tag1, P11, P15) VALUES ('user', '888888', N'操作员', 0, 1, 1)
GO
-- One check box per right, on the tab page named by FieldWhatPart (frmUsers.CreateUsersControlsFromStru)
INSERT INTO _Stru_AllUsers (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldWhatPart) VALUES
 (1, 'P01', N'用户设置及数据清理', N'是否列', N'系统管理'),
 (2, 'P18', N'单据属性及系统设置', N'是否列', N'系统管理'),
 (3, 'P19', N'保存表格布局', N'是否列', N'系统管理'),
 (4, 'P90', N'导出到Excel', N'是否列', N'系统管理'),
 (5, 'P11', N'员工档案', N'是否列', N'档案设置'),
 (6, 'P12', N'销售客户及分支机构', N'是否列', N'档案设置'),
 (7, 'P13', N'供应商档案', N'是否列', N'档案设置'),
 (8, 'P14', N'外加工单位档案', N'是否列', N'档案设置'),
 (9, 'P15', N'材料档案', N'是否列', N'档案设置'),
 (10, 'P16', N'设备档案及保养条目', N'是否列', N'档案设置'),
 (11, 'P17', N'工价及辅助项目设置', N'是否列', N'档案设置'),
 (12, 'P21', N'报价及下单', N'是否列', N'销售管理'),
 (13, 'P22', N'报价单查询打印', N'是否列', N'销售管理'),
 (14, 'P31', N'定单管理', N'是否列', N'销售管理'),
 (15, 'P32', N'审核定单', N'是否列', N'销售管理'),
 (16, 'P33', N'查看定单', N'是否列', N'销售管理'),
 (17, 'P34', N'修改定单', N'是否列', N'销售管理'),
 (18, 'P91', N'定单中添加客户', N'是否列', N'销售管理'),
 (19, 'P311', N'成品入库单', N'是否列', N'销售管理'),
 (20, 'P312', N'成品入库单查询', N'是否列', N'销售管理'),
 (21, 'P313', N'修改成品入库单', N'是否列', N'销售管理'),
 (22, 'P35', N'成品出库单', N'是否列', N'销售管理'),
 (23, 'P36', N'成品出库单查询', N'是否列', N'销售管理'),
 (24, 'P37', N'修改成品出库单', N'是否列', N'销售管理'),
 (25, 'P41', N'采购通知单', N'是否列', N'采购管理'),
 (26, 'P42', N'采购通知单查询', N'是否列', N'采购管理'),
 (27, 'P43', N'修改采购通知单', N'是否列', N'采购管理'),
 (28, 'P44', N'采购入库单', N'是否列', N'采购管理'),
 (29, 'P45', N'采购入库单查询', N'是否列', N'采购管理'),
 (30, 'P46', N'修改采购入库单', N'是否列', N'采购管理'),
 (31, 'P47', N'采购退货单', N'是否列', N'采购管理'),
 (32, 'P48', N'采购退货单查询', N'是否列', N'采购管理'),
 (33, 'P49', N'修改采购退货单', N'是否列', N'采购管理'),
 (34, 'P51', N'生产工单', N'是否列', N'生产管理'),
 (35, 'P52', N'审核工单', N'是否列', N'生产管理'),
 (36, 'P53', N'查看工单', N'是否列', N'生产管理'),
 (37, 'P54', N'修改工单', N'是否列', N'生产管理'),
 (38, 'P55', N'设计作业单', N'是否列', N'生产管理'),
 (39, 'P56', N'设计作业单查询', N'是否列', N'生产管理'),
 (40, 'P57', N'修改设计作业单', N'是否列', N'生产管理'),
 (41, 'P58', N'发外及输出通知单', N'是否列', N'生产管理'),
 (42, 'P59', N'发外及输出单查询', N'是否列', N'生产管理'),
 (43, 'P510', N'修改发外及输出单', N'是否列', N'生产管理'),
 (44, 'P511', N'质量检验单', N'是否列', N'生产管理'),
 (45, 'P512', N'查看修改质量检验单', N'是否列', N'生产管理'),
 (46, 'P513', N'质量检验单查询', N'是否列', N'生产管理'),
 (47, 'P514', N'印刷及印后排班', N'是否列', N'生产管理'),
 (48, 'P515', N'生产日报表', N'是否列', N'生产管理'),
 (49, 'P516', N'生产日报表查询', N'是否列', N'生产管理'),
 (50, 'P517', N'设备保养计划', N'是否列', N'生产管理'),
 (51, 'P518', N'设备保养', N'是否列', N'生产管理'),
 (52, 'P519', N'设备保养检查', N'是否列', N'生产管理'),
 (53, 'P610', N'定单进度查询', N'是否列', N'生产管理'),
 (54, 'P92', N'定单进度标记', N'是否列', N'生产管理'),
 (55, 'P61', N'自带料入库单', N'是否列', N'库存管理'),
 (56, 'P62', N'自带料入库单查询', N'是否列', N'库存管理'),
 (57, 'P63', N'修改自带料入库单', N'是否列', N'库存管理'),
 (58, 'P64', N'领料出库单', N'是否列', N'库存管理'),
 (59, 'P65', N'领料出库单查询', N'是否列', N'库存管理'),
 (60, 'P66', N'修改领料出库单', N'是否列', N'库存管理'),
 (61, 'P67', N'材料报损单', N'是否列', N'库存管理'),
 (62, 'P68', N'材料报损单查询', N'是否列', N'库存管理'),
 (63, 'P69', N'修改材料报损单', N'是否列', N'库存管理'),
 (64, 'P611', N'自带料库存查询', N'是否列', N'库存管理'),
 (65, 'P612', N'材料盘点及库存查询', N'是否列', N'库存管理'),
 (66, 'P613', N'成品库存表', N'是否列', N'库存管理'),
 (67, 'P71', N'销售收款', N'是否列', N'财务管理'),
 (68, 'P72', N'销售收款单查询', N'是否列', N'财务管理'),
 (69, 'P73', N'采购付款', N'是否列', N'财务管理'),
 (70, 'P74', N'采购付款单查询', N'是否列', N'财务管理'),
 (71, 'P75', N'其他收支及外加工付款', N'是否列', N'财务管理'),
 (72, 'P76', N'其他收支单据查询', N'是否列', N'财务管理'),
 (73, 'P81', N'应收款及定单统计', N'是否列', N'统计报表'),
 (74, 'P82', N'定单明细统计报表', N'是否列', N'统计报表'),
 (75, 'P83', N'定单分类明细表', N'是否列', N'统计报表'),
 (76, 'P84', N'记件工资汇总表', N'是否列', N'统计报表'),
 (77, 'P85', N'应付款及采购汇总', N'是否列', N'统计报表'),
 (78, 'P86', N'外加工汇总表', N'是否列', N'统计报表'),
 (79, 'P87', N'应收款明细表', N'是否列', N'统计报表'),
 (80, 'P88', N'利润与经营分析报表', N'是否列', N'统计报表')
GO
-- Lists read by EnumName. FixName=1: fixed list kept out of frmOtherSet (the pricing modes are stored as list positions); Tag1=1: built-in item, cannot be deleted
INSERT INTO _EnumClass (EnumId, EnumName, EnumItem, EnumItemA1, EnumItemA2, FixName, Tag1) VALUES
 (1, N'员工身份', N'总经理', NULL, NULL, 0, 1), (2, N'员工身份', N'操作员', NULL, NULL, 0, 1), (3, N'员工身份', N'销售主管', NULL, NULL, 0, 1),
 (4, N'员工身份', N'财务主管', NULL, NULL, 0, 1), (5, N'员工身份', N'生产主管', NULL, NULL, 0, 1), (6, N'员工身份', N'业务员', NULL, NULL, 0, 0),
 (7, N'印前计价方式', N'按页数计价', N'页', N'按原稿页数和开数档次计价', 1, 1),
 (8, N'印前计价方式', N'按印版计价', N'块', N'按印张色数和印张开数档次计价', 1, 1),
 (9, N'印后计价方式', N'按块计价', N'块（个）', N'每块一个价格', 1, 1),
 (10, N'印后计价方式', N'按千印张计价', N'千张', N'按印张数每千张计价', 1, 1),
 (11, N'印后计价方式', N'按面积计价', N'平方米', N'按印张面积计价', 1, 1),
 (12, N'印后计价方式', N'按成品数计价', N'只（个）', N'按成品只数和开数档次计价', 1, 1),
 (13, N'设备类别', N'印刷设备', NULL, NULL, 0, 1), (14, N'设备类别', N'印前设备', NULL, NULL, 0, 0), (15, N'设备类别', N'印后设备', NULL, NULL, 0, 0),
 (16, N'部门大类', N'管理部', NULL, NULL, 0, 0), (17, N'部门大类', N'业务部', NULL, NULL, 0, 0), (18, N'部门大类', N'生产部', NULL, NULL, 0, 0),
 (19, N'部门大类', N'财务部', NULL, NULL, 0, 0),
 (20, N'材料大类', N'普通单张纸', NULL, NULL, 0, 1), (21, N'材料大类', N'普通卷筒纸', NULL, NULL, 0, 1), (22, N'材料大类', N'特种单张纸', NULL, NULL, 0, 1),
 (23, N'材料大类', N'特种卷筒纸', NULL, NULL, 0, 1), (24, N'材料大类', N'版材', NULL, NULL, 0, 1), (25, N'材料大类', N'辅料', NULL, NULL, 0, 0),
 (26, N'材料单位', N'张', NULL, NULL, 0, 1), (27, N'材料单位', N'令', NULL, NULL, 0, 1), (28, N'材料单位', N'吨', NULL, NULL, 0, 0),
 (29, N'材料单位', N'块', NULL, NULL, 0, 0), (30, N'材料单位', N'公斤', NULL, NULL, 0, 0),
 (31, N'材料品牌', N'国产', NULL, NULL, 0, 0), (32, N'材料品牌', N'进口', NULL, NULL, 0, 0),
 (33, N'付款方式', N'现金', NULL, NULL, 0, 0), (34, N'付款方式', N'转帐', NULL, NULL, 0, 0), (35, N'付款方式', N'支票', NULL, NULL, 0, 0),
 (36, N'会计科目', N'销售收入', NULL, NULL, 0, 0), (37, N'会计科目', N'材料采购', NULL, NULL, 0, 0), (38, N'会计科目', N'外加工费', NULL, NULL, 0, 0),
 (39, N'会计科目', N'管理费用', NULL, NULL, 0, 0), (40, N'会计科目', N'其他收入', NULL, NULL, 0, 0),
 (41, N'部件类别', N'单张', NULL, NULL, 0, 1), (42, N'部件类别', N'书刊/画册', NULL, NULL, 0, 1), (43, N'部件类别', N'不干胶', NULL, NULL, 0, 0),
 (44, N'部件类别', N'台历', NULL, NULL, 0, 0), (45, N'部件类别', N'挂历', NULL, NULL, 0, 0), (46, N'部件类别', N'纸盒', NULL, NULL, 0, 0),
 (47, N'部件类别', N'纸袋', NULL, NULL, 0, 0), (48, N'部件类别', N'联单', NULL, NULL, 0, 0),
 (49, N'报价条件', N'本报价有效期为30天', NULL, NULL, 0, 0), (50, N'报价条件', N'以上价格不含税', NULL, NULL, 0, 0), (51, N'报价条件', N'款到发货', NULL, NULL, 0, 0),
 (52, N'工单联', N'第一联：存根', NULL, NULL, 0, 0), (53, N'工单联', N'第二联：客户', NULL, NULL, 0, 0),
 (54, N'工单打印联', N'生产联', NULL, NULL, 0, 0), (55, N'工单打印联', N'仓库联', NULL, NULL, 0, 0), (56, N'工单打印联', N'财务联', NULL, NULL, 0, 0),
 (57, N'产品类别', N'印刷品', NULL, NULL, 0, 1), (58, N'产品类别', N'包装品', NULL, NULL, 0, 0),
 (59, N'印件尺寸', N'16开', NULL, NULL, 0, 0), (60, N'印件尺寸', N'8开', NULL, NULL, 0, 0), (61, N'印件尺寸', N'32开', NULL, NULL, 0, 0), (62, N'印件尺寸', 'A4', NULL, NULL, 0, 0),
 (63, N'产品单位', N'本', NULL, NULL, 0, 0), (64, N'产品单位', N'张', NULL, NULL, 0, 0), (65, N'产品单位', N'个', NULL, NULL, 0, 0), (66, N'产品单位', N'套', NULL, NULL, 0, 0),
 (67, N'运输方式', N'送货上门', NULL, NULL, 0, 0), (68, N'运输方式', N'客户自提', NULL, NULL, 0, 0), (69, N'运输方式', N'快递', NULL, NULL, 0, 0),
 (70, N'装订方式', N'骑马钉', NULL, NULL, 0, 0), (71, N'装订方式', N'胶装', NULL, NULL, 0, 0), (72, N'装订方式', N'精装', NULL, NULL, 0, 0),
 (73, N'付款要求', N'现款', NULL, NULL, 0, 0), (74, N'付款要求', N'月结', NULL, NULL, 0, 0), (75, N'付款要求', N'款到发货', NULL, NULL, 0, 0)
GO
-- Standard paper formats, indexed in Sys_RecordNo order by GoodsArc_Buy.GoodsVersion (frmZhiDu, MdlGetAllData, frmKaiZhi)
INSERT INTO zzhiduSet (Sys_RecordNo, zhiduKind, zhiduName, zhiduX, zhiduY, zhiduE, Tag1) VALUES
 (1, N'普单', N'正度', 787, 1092, 1, 1), (2, N'普单', N'大度', 889, 1194, 1, 1)
GO
-- Presses and their price tiers: the quote code indexes this list directly (MdlGetAllData.GetProYinShuaPrice, MdlcalcPrice)
INSERT INTO YinShua_Kind (ProcessNo, ProcessKind, Tag1) VALUES ('S1', N'胶印', 1)
GO
INSERT INTO YinShua_Process (Sys_RecordNo, ProcessNo, ProcessKind, ProcessName, ProcessFangFix, ProcessFangPer, ProcessBaseShu1, ProcessBaseFei1, ProcessBaseShu2,
 ProcessBaseFei2, ProcessBaseShu3, ProcessBaseFei3, ProcessBaseShu4, ProcessBaseFei4, ProcessBaseShu5, ProcessBaseFei5, ProcessPrice, ProcessPS, ProcessMetering, Tag1) VALUES
 (1, 'S1', N'胶印', N'四开机', 50, 0.5, 1, 200, 2, 300, 3, 400, 5, 600, 10, 1000, 30, 20, N'千印', 1),
 (2, 'S1', N'胶印', N'对开机', 80, 0.5, 1, 300, 2, 450, 3, 600, 5, 900, 10, 1500, 45, 20, N'千印', 1)
GO
-- Material kinds (frmGoodsArcList closes without one) and an employee in use (frmUsers adds users from this list)
INSERT INTO GoodsKind_Buy (GoodsTopID, GoodsSysID) VALUES (N'普通单张纸', N'铜版纸'), (N'普通单张纸', N'双胶纸'), (N'版材', N'PS版')
GO
INSERT INTO Arc_Employee_All (NameID, EmployeName, DepTopID, IsUsed) VALUES (1, N'张三', N'管理部', 1)
GO
