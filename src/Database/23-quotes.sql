-- Quote windows (frmJiaHua, frmQueryFormBJ; MdlCalcIdt).
-- YinZhangVersion is a spec's largest printing sheet as a kai of the full sheet: FillYzGuige lists it and its halvings
-- up to 八开 that divide the spec's kai (YinJianVersion). These specs print on 对开 sheets; 8开 also serves brochure covers,
-- calendars and wall calendars.
UPDATE YinJian_Version SET YinZhangVersion=2
GO
UPDATE YinJian_Version SET VerApply=N'单张 书刊/画册 台历 挂历 ' WHERE YinJianVerName=N'8开'
GO
-- The packing list of the quote (包装方式); binding is a price kind of its own (ZhuangDing_Process)
INSERT INTO _EnumClass (EnumId, EnumName, EnumItem, FixName, Tag1) VALUES
 (2301, N'包装方式', N'纸箱包装', 0, 0), (2302, N'包装方式', N'牛皮纸包装', 0, 0), (2303, N'包装方式', N'收缩膜包装', 0, 0)
GO
