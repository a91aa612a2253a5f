-- EtichettePrintPDF_Velvoro.sql: the PrintPDF label roles (TraduzioneCampo, table PrintPDF, base language
-- 1040_it-IT) for plant class VelvoroBaseUtil (preset 1, PrintManagerVelvoro). Its map writes P004 = A071, P017 = ChiaveArticolo,
-- P018 = IDProduzione, P019/P020 = row/detail ID, P022 = R002, P023 = R003, P024 = R006; it computes P021
-- (plant). P100 (parent article) is empty: PrintManagerVelvoro needs the label, the map has no source.
-- Only PrintPDF columns with a label are filled by BaseUtil.Elabora; the printing code finds each role's
-- column by its default label (CFGManager lblXxx settings). Run on StickerDB when that plant's preset
-- is chosen; it replaces the PrintPDF labels only.

DELETE FROM dbo.CategoriaCampo WHERE Tabella = N'PrintPDF'
DELETE FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF'
GO

INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P004', N'1040_it-IT', N'Etichetta')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P017', N'1040_it-IT', N'ChiaveArticolo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P018', N'1040_it-IT', N'IDProduzione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P019', N'1040_it-IT', N'IDProdRiga')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P020', N'1040_it-IT', N'IDProdDettaglio')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P021', N'1040_it-IT', N'Numero Stabilimento')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P022', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P023', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P024', N'1040_it-IT', N'Linea')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P100', N'1040_it-IT', N'ArticoloPadre')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P016', N'1040_it-IT', N'Articolo A004')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P026', N'1040_it-IT', N'Articolo A015')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P028', N'1040_it-IT', N'Articolo A016')
GO

INSERT INTO dbo.CategoriaCampo (Tabella, CampoInterno) SELECT Tabella, Campo FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Lingua = N'1040_it-IT'
GO
