-- The other quote windows (frmJiaDan, frmJiaLianDan, frmJiaTaiLi, frmJiaGuaLi, frmJiaHe, frmJiaDai, frmJiaXiang, frmJiaTeDan):
-- the kind of the roll-paper box, specs, post-press items and bindings of their kinds (VerApply), and roll papers.
INSERT INTO _EnumClass (EnumId, EnumName, EnumItem, FixName, Tag1) VALUES (2401, N'部件类别', N'纸箱', 0, 0)
GO
UPDATE YinJian_Version SET VerApply=N'单张 书刊/画册 联单 台历 ' WHERE YinJianVerName=N'16开'
GO
INSERT INTO YinHou_Kind (ProcessNo, ProcessKind, ProcessPriceMode, ProcessMetering, ProcessMemo1, Tag1) VALUES
 ('H3', N'成型', 3, N'只（个）', N'按成品只数和开数档次计价', 0), ('H4', N'打码', 1, N'张', N'按千张计价', 0)
GO
UPDATE YinHou_Process SET VerApply=N'纸盒 纸袋 纸箱 不干胶 ' WHERE ProcessNo='H2'
GO
INSERT INTO YinHou_Process (Sys_RecordNo, ProcessNo, ProcessKind, ProcessName, ProcessPriceMode, ProcessPrice1, ProcessPrice2, ProcessPrice3, ProcessPrice4, ProcessPrice6,
 ProcessPrice8, ProcessPrice16, ProcessPrice32, ProcessZDSF, ProcessMetering, ProcessMemo1, VerApply, Tag1) VALUES
 (4, 'H3', N'成型', N'糊盒', 3, 0.1, 0.1, 0.1, 0.08, 0.08, 0.06, 0.06, 0.06, 100, N'只（个）', N'按成品只数和开数档次计价', N'纸盒 纸箱 ', 0),
 (5, 'H3', N'成型', N'糊袋穿绳', 3, 0.3, 0.3, 0.3, 0.3, 0.3, 0.3, 0.3, 0.3, 200, N'只（个）', N'按成品只数和开数档次计价', N'纸袋 ', 0),
 (6, 'H4', N'打码', N'打号码', 1, 10, 10, 10, 10, 10, 10, 10, 10, 30, N'张', N'按千张计价', N'联单 ', 0)
GO
INSERT INTO ZhuangDing_Process (ProcessNo, ProcessKind, ProcessPrice1, ProcessPrice2, ProcessPrice3, ProcessPrice4, ProcessPrice6, ProcessPrice8, ProcessPrice16, ProcessPrice32,
 ProcessMBZD, ProcessZDSF, VerApply, Tag1) VALUES
 ('Z3', N'胶头', 0.005, 0.005, 0.005, 0.005, 0.005, 0.005, 0.005, 0.005, 0.2, 50, N'联单 ', 0),
 ('Z4', N'双线圈', 0.02, 0.02, 0.02, 0.02, 0.02, 0.02, 0.02, 0.02, 1, 100, N'台历 挂历 ', 0)
GO
-- Roll papers have a width and no length (GoodsSizeY 0); GoodsVersion names the standard sheet they are cut to at most
INSERT INTO GoodsKind_Buy (GoodsTopID, GoodsSysID) VALUES (N'特种卷筒纸', N'不干胶纸'), (N'特种卷筒纸', N'白卡纸')
GO
INSERT INTO GoodsArc_Buy (GoodsTopID, GoodsSysID, GoodsName, GoodsCountry, GoodsVersion, GoodsSize, GoodsSizeX, GoodsSizeY, GoodsWeight, GoodsMetering, GoodsPriceD, GoodsPriceZ,
 GoodsPrice, GoodsPriceEx, GoodsInitAmount, GoodsInitPrice, IsBJUsed) VALUES
 (N'特种卷筒纸', N'不干胶纸', N'80克铜版不干胶卷筒纸', N'国产', 1, 0, 320, 0, 80, N'吨', 20000, 0, 20000, 20000, 0, 20000, 1),
 (N'特种卷筒纸', N'白卡纸', N'250克白卡卷筒纸', N'国产', 1, 0, 787, 0, 250, N'吨', 7000, 0, 7000, 7000, 0, 7000, 1)
GO
