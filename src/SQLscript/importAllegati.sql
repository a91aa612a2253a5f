-- importAllegati.sql: attachment import, run by the Dranetro and Velvoro import managers
-- (importaArticoli) after import.sql. It brings the rows of staging table ImportAllegati into
-- Allegati for the articles present in Articolo: an attachment already there (same article,
-- document name, type, language and revision) takes the staging values, the others are added
-- with Stato IMPORT. Running it again changes nothing more.

UPDATE dbo.Allegati SET
    PathDoc = I.PathDoc, StatoDoc = I.StatoDoc, Copie = I.Copie, Sequenza = I.Sequenza, Note = I.Note,
    NumeroDoc = I.NumeroDoc
FROM dbo.Allegati INNER JOIN dbo.ImportAllegati I
    ON I.ChiaveArticolo = Allegati.ChiaveArticolo
   AND ISNULL(I.NomeDoc, N'') = ISNULL(Allegati.NomeDoc, N'')
   AND ISNULL(I.TipoDoc, N'') = ISNULL(Allegati.TipoDoc, N'')
   AND ISNULL(I.LinguaDoc, N'') = ISNULL(Allegati.LinguaDoc, N'')
   AND ISNULL(I.RevisioneDoc, N'') = ISNULL(Allegati.RevisioneDoc, N'')
GO

INSERT INTO dbo.Allegati (UserIns, DataIns, Stato, ChiaveArticolo, NomeDoc, TipoDoc, LinguaDoc, RevisioneDoc,
    PathDoc, StatoDoc, Copie, Sequenza, Note, NumeroDoc)
SELECT N'IMPORT', GETDATE(), N'IMPORT', I.ChiaveArticolo, I.NomeDoc, I.TipoDoc, I.LinguaDoc, I.RevisioneDoc,
    I.PathDoc, I.StatoDoc, I.Copie, I.Sequenza, I.Note, I.NumeroDoc
FROM dbo.ImportAllegati I
WHERE EXISTS (SELECT A.ID FROM dbo.Articolo A WHERE A.ChiaveArticolo = I.ChiaveArticolo)
  AND NOT EXISTS (SELECT L.ID FROM dbo.Allegati L
                   WHERE L.ChiaveArticolo = I.ChiaveArticolo
                     AND ISNULL(L.NomeDoc, N'') = ISNULL(I.NomeDoc, N'')
                     AND ISNULL(L.TipoDoc, N'') = ISNULL(I.TipoDoc, N'')
                     AND ISNULL(L.LinguaDoc, N'') = ISNULL(I.LinguaDoc, N'')
                     AND ISNULL(L.RevisioneDoc, N'') = ISNULL(I.RevisioneDoc, N''))
GO
