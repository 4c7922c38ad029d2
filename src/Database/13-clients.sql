-- Client lists (frmClientManage with frmArcClientSet): layout rows of the supplier and outsourcer tables and an
-- example row of each. frmArcClientSet reads its hidden default/kind lists by column position, so the enabled
-- rows follow the table's columns. FieldPrnFront=1: the first panel; FieldWhatPart: a tab page of that name.
INSERT INTO Stru_Arc_Client_Buy (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldFormatString, FieldPrnFront, FieldWhatPart) VALUES
 (1, 'ClientName', N'供应商名称', N'一般列', NULL, 160, 0, NULL, 1, NULL),
 (2, 'ClientLxr', N'联系人', N'一般列', NULL, 70, 0, NULL, 1, N'联系方式'), (3, 'ClientPhone', N'电话', N'一般列', NULL, 100, 0, NULL, 1, N'联系方式'),
 (4, 'ClientFax', N'传真', N'一般列', NULL, 100, 0, NULL, 1, N'联系方式'),
 (5, 'InitDebt', N'期初欠款', N'数据列', '0', 70, 2, 'n2', 0, NULL), (6, 'IsUsed', N'使用中', N'是否列', NULL, 50, 1, NULL, 0, NULL)
GO
INSERT INTO Stru_Arc_Client_Other (FieldID, FieldName, FieldCaption, FieldColumnKind, FieldDefault, FieldWidth, FieldAlignment, FieldFormatString, FieldPrnFront, FieldWhatPart) VALUES
 (1, 'ClientName', N'外加工单位', N'一般列', NULL, 160, 0, NULL, 1, NULL),
 (2, 'ClientLxr', N'联系人', N'一般列', NULL, 70, 0, NULL, 1, N'联系方式'), (3, 'ClientPhone', N'电话', N'一般列', NULL, 100, 0, NULL, 1, N'联系方式'),
 (4, 'InitDebt', N'期初欠款', N'数据列', '0', 70, 2, 'n2', 0, NULL), (5, 'IsUsed', N'使用中', N'是否列', NULL, 50, 1, NULL, 0, NULL)
GO
INSERT INTO Arc_Client_Buy (ClientName, ClientLxr, ClientPhone, ClientFax, InitDebt, IsUsed) VALUES (N'华光纸业', N'陈经理', '0731-8888001', '0731-8888002', 0, 1)
GO
INSERT INTO Arc_Client_Other (ClientName, ClientLxr, ClientPhone, InitDebt, IsUsed) VALUES (N'精诚装订厂', N'李师傅', '0731-8888101', 0, 1)
GO
