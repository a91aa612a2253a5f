-- EtichettePrintPDF_Sytavio.sql: the PrintPDF label roles (TraduzioneCampo, table PrintPDF, base language
-- 1040_it-IT) for plant class SytavioBaseUtil (preset 0, the labels StickerDB.sql ships). Its map writes P040 = A083, P044 = A051,
-- P096 = A095, P150 = ChiaveArticolo, P151/P152 = row/detail ID, P154 = R003 (week), P164 = IDProduzione,
-- P172 = ArticoloPadre; P001 (plant), P106 (EAN) and P153 (year) are left to its computed fields.
-- Only PrintPDF columns with a label are filled by BaseUtil.Elabora; the printing code finds each role's
-- column by its default label (CFGManager lblXxx settings). Run on StickerDB when that plant's preset
-- is chosen; it replaces the PrintPDF labels only.

DELETE FROM dbo.CategoriaCampo WHERE Tabella = N'PrintPDF'
DELETE FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF'
GO

INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P001', N'1040_it-IT', N'Numero Stabilimento')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P040', N'1040_it-IT', N'Etichetta')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P044', N'1040_it-IT', N'Linea')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P096', N'1040_it-IT', N'Codice Kit')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P106', N'1040_it-IT', N'EAN')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P150', N'1040_it-IT', N'ChiaveArticolo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P151', N'1040_it-IT', N'IDProdRiga')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P152', N'1040_it-IT', N'IDProdDettaglio')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P153', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P154', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P164', N'1040_it-IT', N'IDProduzione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P172', N'1040_it-IT', N'ArticoloPadre')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P003', N'1040_it-IT', N'Articolo A003')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P007', N'1040_it-IT', N'Progressivo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P008', N'1040_it-IT', N'Articolo A004')
GO

INSERT INTO dbo.CategoriaCampo (Tabella, CampoInterno) SELECT Tabella, Campo FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Lingua = N'1040_it-IT'
GO
