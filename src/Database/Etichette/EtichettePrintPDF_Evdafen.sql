-- EtichettePrintPDF_Evdafen.sql: the PrintPDF label roles (TraduzioneCampo, table PrintPDF, base language
-- 1040_it-IT) for plant class EvdafenBaseUtil (preset 2). Its map writes P001 = IDProduzione, P002/P003 = row/detail ID, P006 = R006 (month),
-- P026 = R004 (line), P040 = A011, P087 = ChiaveArticolo, P096 = A060; it computes P008 (year), P013 (week) and P022 (plant)
-- from the row's date (R002); P023 (print ID) is the Code128 that PreElabora draws on every label.
-- P043-P045, P050, P051, P063-P065, P067, P095, P097-P103 hold image file names (under PathFileImmagine) that
-- PostElabora draws where the PrintImmagine rows for those columns place them.
-- Only PrintPDF columns with a label are filled by BaseUtil.Elabora; the printing code finds each role's
-- column by its default label (CFGManager lblXxx settings). Run on StickerDB when that plant's preset
-- is chosen; it replaces the PrintPDF labels only.

DELETE FROM dbo.CategoriaCampo WHERE Tabella = N'PrintPDF'
DELETE FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF'
GO

INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P001', N'1040_it-IT', N'IDProduzione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P002', N'1040_it-IT', N'IDProdRiga')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P003', N'1040_it-IT', N'IDProdDettaglio')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P006', N'1040_it-IT', N'Mese')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P026', N'1040_it-IT', N'Linea')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P008', N'1040_it-IT', N'Anno')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P013', N'1040_it-IT', N'Settimana')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P022', N'1040_it-IT', N'Numero Stabilimento')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P040', N'1040_it-IT', N'Etichetta')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P087', N'1040_it-IT', N'ChiaveArticolo')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P096', N'1040_it-IT', N'Codice Kit')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P015', N'1040_it-IT', N'Matricola')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P023', N'1040_it-IT', N'ID di Stampa')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P030', N'1040_it-IT', N'Articolo A001')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P032', N'1040_it-IT', N'Articolo A003')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P043', N'1040_it-IT', N'Immagine A014')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P044', N'1040_it-IT', N'Immagine A015')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P045', N'1040_it-IT', N'Immagine A016')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P050', N'1040_it-IT', N'Immagine A021')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P051', N'1040_it-IT', N'Immagine A022')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P063', N'1040_it-IT', N'Immagine A034')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P064', N'1040_it-IT', N'Immagine A035')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P065', N'1040_it-IT', N'Immagine A036')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P067', N'1040_it-IT', N'Immagine A038/A034')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P095', N'1040_it-IT', N'Immagine A059')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P097', N'1040_it-IT', N'Immagine A061')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P098', N'1040_it-IT', N'Immagine A062')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P099', N'1040_it-IT', N'Immagine A063')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P100', N'1040_it-IT', N'Immagine A064')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P101', N'1040_it-IT', N'Immagine A065')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P102', N'1040_it-IT', N'Immagine A066')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P103', N'1040_it-IT', N'Immagine A067')
GO

INSERT INTO dbo.CategoriaCampo (Tabella, CampoInterno) SELECT Tabella, Campo FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Lingua = N'1040_it-IT'
GO
