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
-- The columns VelvoroBaseUtil.PostElabora draws on an A5 label (images, texts); without a label Elabora leaves them
-- Nothing and the A5 layout fails on P068.
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P002', N'1040_it-IT', N'Icona bruciatore A055')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P006', N'1040_it-IT', N'Icona bruciatore A047')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P007', N'1040_it-IT', N'Tipo articolo A056')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P035', N'1040_it-IT', N'Codice box nero')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P036', N'1040_it-IT', N'Codice box bianco')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P037', N'1040_it-IT', N'Immagine alimentazione')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P038', N'1040_it-IT', N'Giallino memo 1')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P039', N'1040_it-IT', N'Giallino memo 2')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P041', N'1040_it-IT', N'Logo grande C')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P042', N'1040_it-IT', N'Logo grande E')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P043', N'1040_it-IT', N'Logo grande E oil')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P044', N'1040_it-IT', N'Traduzioni multilingua')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P045', N'1040_it-IT', N'Marchio CE')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P056', N'1040_it-IT', N'Vanne testo 2')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P058', N'1040_it-IT', N'Vanne testo 18')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P061', N'1040_it-IT', N'Immagine barcode')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P068', N'1040_it-IT', N'Immagine testina')
INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES (N'PrintPDF', N'P078', N'1040_it-IT', N'Memo GT')
GO

INSERT INTO dbo.CategoriaCampo (Tabella, CampoInterno) SELECT Tabella, Campo FROM dbo.TraduzioneCampo WHERE Tabella = N'PrintPDF' AND Lingua = N'1040_it-IT'
GO
