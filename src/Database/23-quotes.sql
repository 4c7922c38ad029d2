-- Quote windows (frmJiaHua, frmQueryFormBJ; MdlCalcIdt): brochure specs whose printing sheets the
-- presses take (YinZhangVersion: the largest printing sheet, as a kai of the full sheet; FillYzGuige
-- lists it and its halvings that divide the spec's kai) and the packing list of the quote.
INSERT INTO YinJian_Version (NameID, YinJianVerName, YinJianSizeX, YinJianSizeY, ZhiDuVersion, YinJianVersion, YinZhangVersion, VerApply, Tag1) VALUES
 (4, N'画册大16开', 210, 285, 1, 16, 2, N'书刊/画册 ', 0), (5, N'画册封面大8开', 420, 285, 1, 8, 2, N'书刊/画册 ', 0)
GO
INSERT INTO _EnumClass (EnumId, EnumName, EnumItem, FixName, Tag1) VALUES
 (2301, N'包装方式', N'纸箱包装', 0, 0), (2302, N'包装方式', N'牛皮纸包装', 0, 0), (2303, N'包装方式', N'收缩膜包装', 0, 0)
GO
