Imports System.Transactions

''' <summary>
''' The database through the SQL Server stand-in, as the program's own classes reach it: the active
''' language, a counter, LINQ to SQL (identity read back, query with parameters, update, delete),
''' stored procedures with an OUTPUT parameter, and frmGestioneLingua's save, which runs its
''' LINQ to SQL submits inside a TransactionScope. (SqlClient commands with parameters inside a
''' TransactionScope: DesvarManager, in frmDesvarTests.)
''' </summary>
<Collection("db")>
Public Class DatabaseTests

    <Fact>
    Public Sub LinguaAttivaEContatore()
        Assert.Equal("1040_it-IT", LocalizationManager.leggiChiaveLinguaBase())
        Assert.Equal("Italiano", LocalizationManager.leggiNomeLinguaBase())
        Assert.Equal(1040, LocalizationManager.leggiLCIDLinguaBase())

        Dim db As New stickerDBDataContext
        ' getContatore returns the next value of a named counter on each call. Two calls from one
        ' context give primo and primo + 1, and a new context continues at primo + 2, so the count
        ' is kept in the database rather than in the context.
        Dim primo As Integer = db.getContatore("TestContatore")
        Assert.Equal(primo + 1, db.getContatore("TestContatore"))
        Assert.Equal(primo + 2, New stickerDBDataContext().getContatore("TestContatore"))
    End Sub

    <Fact>
    Public Sub LinqToSqlEProcedureConOutput()
        ' An eight-character random suffix keeps the rows of this run apart from earlier runs. The
        ' queries below rely on that, because they use Single on Chiave and Codice.
        Dim chiave As String = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim db As New stickerDBDataContext
        Dim riga As New TestiDesVar With {.Chiave = chiave, .Codice = "A", .Lingua = "1040_it-IT", .Descrizione = "Prima",
                                          .Sequenza = 1, .UserIns = "test", .DataIns = Now}
        Dim altra As New TestiDesVar With {.Chiave = chiave, .Codice = "B", .Lingua = "1040_it-IT", .Descrizione = "Seconda",
                                           .UserIns = "test", .DataIns = Now}
        db.TestiDesVar.InsertAllOnSubmit({riga, altra})
        ' One SubmitChanges inserts both rows and reads their identities back into the objects.
        ' The check on the next lines expects consecutive IDs in insertion order.
        db.SubmitChanges()
        Assert.True(riga.ID > 0)
        Assert.Equal(riga.ID + 1, altra.ID)

        ' Query with parameters, update and delete from a second context.
        Dim db2 As New stickerDBDataContext
        Dim letta As TestiDesVar = (From d In db2.TestiDesVar Where d.Chiave = chiave AndAlso d.Codice = "A").Single()
        Assert.Equal(riga.ID, letta.ID)
        Assert.Equal("Prima", letta.Descrizione)
        ' altra was built without Sequenza, so the column reads back as Nothing.
        Assert.Null((From d In db2.TestiDesVar Where d.ID = altra.ID).Single().Sequenza)
        letta.Descrizione = "Modificata"
        db2.TestiDesVar.DeleteOnSubmit((From d In db2.TestiDesVar Where d.ID = altra.ID).Single())
        ' A single submit sends both the update of letta and the delete of altra. A third, new
        ' context then sees only row A, with its new text.
        db2.SubmitChanges()
        Assert.Equal(New String() {"Modificata"}, (From d In New stickerDBDataContext().TestiDesVar Where d.Chiave = chiave Select d.Descrizione).ToArray())

        ' Stored procedures with an OUTPUT parameter, both ways; Nothing when there is no match.
        Dim traduzione As String = Nothing
        ' The OUTPUT parameter is passed by reference and comes back filled with the English text
        ' of the field.
        db.getTraduzioneCampo("Articolo", "ChiaveArticolo", "1033_en-US", traduzione)
        Assert.Equal("Item code", traduzione)
        Dim campo As String = Nothing
        Dim moduli As New ModuliPDFDataContext
        ' This runs the reverse lookup: from a translated label in a given language back to the
        ' internal field name.
        moduli.getCampoTraduzione("Articolo", "codice ARTICOLO", "1040_it-IT", campo)
        Assert.Equal("ChiaveArticolo", campo)
        ' traduzione still holds "Item code" from the earlier call. Getting Nothing back shows
        ' that the procedure overwrites the output when nothing matches.
        db.getTraduzioneCampo("Articolo", "NessunCampo", "1040_it-IT", traduzione)
        Assert.Null(traduzione)
    End Sub

    <Fact>
    Public Sub SalvataggioTraduzioniInTransactionScope()
        Using risposta As New RispostaMessaggio("OK"), f As New frmGestioneLingua
            f.Show()
            ' The row is chosen by table and internal field. Each language has its own cell, keyed
            ' by the language key.
            Dim riga = f.grdTraduzioni.GetRows().Single(Function(r) CStr(r.Cells("Tabella").Value) = "Articolo" AndAlso CStr(r.Cells("CampoInterno").Value) = "ChiaveArticolo")
            riga.Cells("1033_en-US").Value = "Item key"
            riga.Cells("Note").Value = "da test"
            f.cmdSalva.PerformClick()
            ' No message was shown during the save, so no error was reported.
            Assert.Empty(risposta.Testi)
        End Using
        Try
            Dim db As New stickerDBDataContext
            Dim traduzione As String = Nothing
            db.getTraduzioneCampo("Articolo", "ChiaveArticolo", "1033_en-US", traduzione)
            Assert.Equal("Item key", traduzione)
            db.getTraduzioneCampo("Articolo", "ChiaveArticolo", "1040_it-IT", traduzione)
            ' The Italian text is not affected by editing the English cell.
            Assert.Equal("Codice articolo", traduzione)
            Assert.Equal("da test", db.CategoriaCampo.Single(Function(c) c.Tabella = "Articolo" AndAlso c.CampoInterno = "ChiaveArticolo").Note)
        Finally
            ' The English text is put back to "Item code", which LinqToSqlEProcedureConOutput
            ' expects. Without scope.Complete, disposing the scope would roll the update back.
            Using scope As New TransactionScope
                Dim db As New stickerDBDataContext
                db.TraduzioneCampo.Single(Function(t) t.Tabella = "Articolo" AndAlso t.Campo = "ChiaveArticolo" AndAlso t.Lingua = "1033_en-US").Traduzione = "Item code"
                db.SubmitChanges()
                scope.Complete()
            End Using
        End Try
    End Sub
End Class
