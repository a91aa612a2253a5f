-- EtichettePrintPDF_Pelvonix.sql: the PrintPDF label roles (TraduzioneCampo, table PrintPDF, base language
-- 1040_it-IT) for plant class PelvonixBaseUtil (preset 4). Its map writes P040 = A040, P096 = A096, P120 = D004, P123 = IDProduzione,
-- P124 = R004, P125 = R005, P126 = R008, P127 = detail ID, P128 = row ID, P131 = A001 (the article code),
-- P032 = A032 (EAN-13); it computes P132 (DataMatrix). PostElabora draws P032 and P132 where the PrintImmagine
-- rows for those columns place them;
-- P129 (plant) is empty: the map has no source for it.
-- Only PrintPDF columns with a label are filled by BaseUtil.Elabora; the printing code finds each role's
-- column by its default label (CFGManager lblXxx settings). Run on StickerDB when that plant's preset
-- is chosen; it replaces the PrintPDF labels only.

DELETE FROM dbo.CategoriaCampo WHERE Tabella = N'PrintPDF'
DELETE FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF'
GO

INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P040', N'1040_it-IT', N'Etichetta')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P096', N'1040_it-IT', N'Codice Kit')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P123', N'1040_it-IT', N'IDProduzione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P124', N'1040_it-IT', N'Linea')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P125', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P126', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P127', N'1040_it-IT', N'IDProdDettaglio')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P128', N'1040_it-IT', N'IDProdRiga')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P129', N'1040_it-IT', N'Numero Stabilimento')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P131', N'1040_it-IT', N'ChiaveArticolo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P120', N'1040_it-IT', N'Matricola')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P002', N'1040_it-IT', N'Articolo A002')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P003', N'1040_it-IT', N'Articolo A003')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P032', N'1040_it-IT', N'EAN')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P132', N'1040_it-IT', N'DataMatrix')
GO

INSERT INTO dbo.CategoriaCampo (Tabella, CampoInterno) SELECT Tabella, Campo FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Lingua = N'1040_it-IT'
GO
