Imports System.IO

''' <summary>
''' Import della produzione per stabilimento: GetLstProdRiga legge un campione scritto dal test (per
''' Velvoro le righe di StickerDB_Velvoro.ProduzioniVelvoro) con la configurazione dello stabilimento
''' (ConfigurationFiles\ProduzioneConfig*.xml), settaNomeCampi ne scrive le traduzioni e
''' SalvaProduzione salva righe, dettagli con le matricole e l'articolo mancante. Due articoli noti,
''' uno nuovo della stessa famiglia; un secondo import della stessa settimana continua le matricole.
''' </summary>
<Collection("db")>
Public Class ImportazioneProduzioneTests

    <Fact>
    Public Sub Dranetro()
        Dim file As String = Scrivi(
            Fissa("DRT1001", 20, "ORD1", 10, "2026", 4, "51", 2, "15/12/2026", 10, "CLIENTE", 20, "01", 2, "2", 5, "", 20),
            Fissa("DRT1002", 20, "ORD1", 10, "2026", 4, "51", 2, "15/12/2026", 10, "CLIENTE", 20, "01", 2, "1", 5, "", 20),
            Fissa("DRT1003", 20, "ORD1", 10, "2026", 4, "51", 2, "15/12/2026", 10, "CLIENTE", 20, "01", 2, "2", 5, "", 20),
            "DRT1004             ORD1      5")
        Dim avvisi = ImportaDueVolte("ProduzioneConfig.xml", Function() New DranetroImportManager(), {file}, "DRT1001", "DRT1002", "DRT1003",
            Sub(prima, seconda)
                ' Matricole per articolo/settimana/anno: la seconda riprende dalla prima.
                Assert.Equal({"1", "2"}, prima(0).Select(Function(d) d.D002))
                Assert.Equal({"3", "4"}, seconda(0).Select(Function(d) d.D002))
                ' Ultima cifra dell'anno, settimana, decina dell'anno, progressivo.
                Assert.Equal("65120001", prima(0)(0).D004)
                ' Il riepilogo degli stabilimenti diversi da 01 (08: file a tabulazioni) legge linea, anno e settimana.
                Dim idRiga = prima(0)(0).IDProduzioneRiga
                Dim idProduzione = New stickerDBDataContext().ProdRiga.Single(Function(r) r.ID = idRiga).IDProduzione
                Dim codice As String = Manager.CFGManager.CodStabilimento
                Manager.CFGManager.CodStabilimento = "08"
                Try
                    Dim riepilogo = New PrintManager().RitornaDettaglioProduzione(CStr(idProduzione), Nothing, Nothing, "")
                    Assert.All(riepilogo, Sub(d) Assert.Equal({"01", "2026", "51"}, {d.Linea, d.Anno, d.Settimana}))
                Finally
                    Manager.CFGManager.CodStabilimento = codice
                End Try
            End Sub)
        ' La riga troncata non ferma l'import: è segnalata.
        Assert.Contains(avvisi, Function(a) a.Contains("riga 4"))
    End Sub

    <Fact>
    Public Sub Evdafen()
        Dim file As String = Scrivi(
            Fissa("EVD1001", 20, "ORD1", 10, "2026-12-15", 10, "CLIENTE", 20, "01", 2, "", 4, "", 2, "2", 5),
            Fissa("EVD1002", 20, "ORD1", 10, "2026-12-15", 10, "CLIENTE", 20, "01", 2, "", 4, "", 2, "1", 5),
            Fissa("EVD1003", 20, "ORD1", 10, "2026-12-15", 10, "CLIENTE", 20, "01", 2, "", 4, "", 2, "2", 5))
        ImportaDueVolte("ProduzioneConfig_Evdafen.xml", Function() New EvdafenImportManager(), {file}, "EVD1001", "EVD1002", "EVD1003",
            Sub(prima, seconda)
                Assert.Equal({"3", "4"}, seconda(0).Select(Function(d) d.D002))
                ' Anno 6, settimana 51, 2026-1992 = 34, martedì 2, progressivo.
                Assert.Equal("6513420001", prima(0)(0).D004)
                Assert.Equal("6513420001", prima(2)(0).D004)
            End Sub)
    End Sub

    <Fact>
    Public Sub Pelvonix()
        Dim file As String = Scrivi(
            Fissa("PLX1001", 20, "ORD1", 10, "2026-12-15", 10, "CLIENTE", 20, "03", 2, "", 4, "", 2, "2", 5),
            Fissa("PLX1002", 20, "ORD1", 10, "2026-12-15", 10, "CLIENTE", 20, "03", 2, "", 4, "", 2, "1", 5),
            Fissa("PLX1003", 20, "ORD1", 10, "2026-12-15", 10, "CLIENTE", 20, "03", 2, "", 4, "", 2, "2", 5))
        ImportaDueVolte("ProduzioneConfig_Pelvonix.xml", Function() New PelvonixImportManager(), {file}, "PLX1001", "PLX1002", "PLX1003",
            Sub(prima, seconda)
                Assert.Equal({"3", "4"}, seconda(0).Select(Function(d) d.D002))
                ' Anno 26, settimana 51, macchina 03, progressivo.
                Assert.Equal({"2651030001", "2651030002"}, prima(0).Select(Function(d) d.D004))
            End Sub)
    End Sub

    <Fact>
    Public Sub Torlano()
        Dim file As String = Scrivi("TRL10001;ORD1;CLIENTE;01;2026;51;2;0;", "TRL10002;ORD1;CLIENTE;01;2026;51;1;0;", "TRL10003;ORD1;CLIENTE;01;2026;51;2;0;")
        ImportaDueVolte("ProduzioneConfig_Torlano.xml", Function() New TorlanoImportManager(), {file}, "TRL10001", "TRL10002", "TRL10003",
            Sub(prima, seconda)
                ' Un solo contatore NEC per settimana/anno: le righe, in ordine di articolo, lo continuano.
                Assert.Equal({"1", "2", "3", "4", "5"}, prima.SelectMany(Function(r) r).Select(Function(d) d.D002))
                Assert.Equal({"6", "7", "8", "9", "10"}, seconda.SelectMany(Function(r) r).Select(Function(d) d.D002))
                Assert.Equal("65120001", prima(0)(0).D004)
            End Sub)
    End Sub

    <Fact>
    Public Sub Velvoro()
        Dim dbv As New VelvoroDataContext
        ' Il terzo ordine: pallet da 2, tre box.
        For Each r In {New With {.Codice = "VLV100001", .Start = 100, .Qta = 2, .Pallet = CType(Nothing, Integer?)}, New With {.Codice = "VLV100002", .Start = 200, .Qta = 1, .Pallet = CType(Nothing, Integer?)}, New With {.Codice = "VLV100003", .Start = 2000, .Qta = 3, .Pallet = CType(2, Integer?)}}
            dbv.ProduzioniVelvoro.InsertOnSubmit(New ProduzioniVelvoro With {.Ordine = "ORD-" & r.Codice, .Linea = "L1", .DataOrdine = New Date(2026, 12, 15),
                .MatricolaStart = CStr(r.Start), .MatricolaEnd = CStr(r.Start + r.Qta - 1), .QtaOrdine = r.Qta, .PalletSize = r.Pallet, .CodiceArticolo = r.Codice, .Stato = 0})
        Next
        dbv.SubmitChanges()
        ImportaDueVolte("ProduzioneConfig_Velvoro.xml", Function() New VelvoroImportManager(), {}, "VLV100001", "VLV100002", "VLV100003",
            Sub(prima, seconda)
                ' Le matricole partono da MatricolaStart della riga; le righe elaborate non si rileggono.
                Assert.Equal({"0000101", "0000100"}, prima(0).Select(Function(d) d.D004))
                ' Un pallet da 2 si chiude come gli altri: 2001 e 2000 nel primo, 2002 nel secondo.
                Assert.Equal({"0002001", "0002000", "0002002"}, prima(2).Select(Function(d) d.D004))
                Assert.Equal({"1", "1", "2"}, prima(2).Select(Function(d) d.D002))
                Assert.Empty(seconda)
            End Sub)
    End Sub

    ''' <summary>
    ''' Crea i due articoli noti, imposta la configurazione dello stabilimento, ne scrive le traduzioni
    ''' (settaNomeCampi), importa due volte e controlla righe, dettagli consecutivi per riga e
    ''' l'articolo creato; poi rimette configurazione e traduzioni ProdRiga. Restituisce le segnalazioni.
    ''' </summary>
    Private Shared Function ImportaDueVolte(ByVal config As String, ByVal crea As Func(Of IImportazioneProduzione), ByVal files() As String,
                                            ByVal noto1 As String, ByVal noto2 As String, ByVal nuovo As String,
                                            ByVal verifica As Action(Of List(Of List(Of ProdDettaglio)), List(Of List(Of ProdDettaglio)))) As List(Of String)
        Dim db As New stickerDBDataContext
        For Each chiave As String In {noto1, noto2}
            db.Articolo.InsertOnSubmit(New Articolo With {.ChiaveArticolo = chiave, .Stato = "OK", .UserIns = "test", .DataIns = Now, .A002 = "EVDAFEN", .A004 = "NEC"})
        Next
        db.SubmitChanges()
        Dim traduzioni = db.TraduzioneCampo.Where(Function(t) t.Tabella = "ProdRiga").ToList().Select(Function(t) New TraduzioneCampo With {.Tabella = t.Tabella, .Campo = t.Campo, .Lingua = t.Lingua, .Traduzione = t.Traduzione}).ToList()
        Dim configPrima As String = stickerManager.My.MySettings.Default.ProduzioneConfig
        Dim avvisi As New List(Of String)
        Try
            stickerManager.My.MySettings.Default("ProduzioneConfig") = "ConfigurationFiles\" & config
            Using risposta As New RispostaMessaggio("OK")
                Dim imp As IImportazioneProduzione = crea()
                AddHandler imp.segnalazioniPresenti, Sub(lst) avvisi.AddRange(lst)
                imp.settaNomeCampi()
                Dim prima = Importa(imp, files, 3)
                Dim seconda = Importa(imp, files, If(files.Length = 0, 0, 3))
                Assert.Single(risposta.Testi)
                Dim creato As Articolo = ArticoloManager.findArticoloByCodice(nuovo)
                Assert.Equal("NEW", creato.Stato)
                verifica(prima, seconda)
            End Using
        Finally
            stickerManager.My.MySettings.Default("ProduzioneConfig") = configPrima
            Dim dbt As New stickerDBDataContext
            dbt.TraduzioneCampo.DeleteAllOnSubmit(dbt.TraduzioneCampo.Where(Function(t) t.Tabella = "ProdRiga"))
            dbt.SubmitChanges()
            dbt.TraduzioneCampo.InsertAllOnSubmit(traduzioni)
            dbt.SubmitChanges()
        End Try
        Return avvisi
    End Function

    ''' <summary>Legge e salva le righe; per ogni riga salvata i suoi dettagli, con matricole consecutive.</summary>
    Private Shared Function Importa(ByVal imp As IImportazioneProduzione, ByVal files() As String, ByVal attese As Integer) As List(Of List(Of ProdDettaglio))
        Dim righe As List(Of ProdRiga) = imp.GetLstProdRiga(files)
        Assert.Equal(attese, righe.Count)
        If righe.Count > 0 Then Assert.True(imp.SalvaProduzione(righe, New List(Of ProdRiga)))
        Dim db As New stickerDBDataContext
        Dim risultato As New List(Of List(Of ProdDettaglio))
        For Each riga As ProdRiga In righe.OrderBy(Function(r) r.ChiaveArticolo)
            Dim id As Integer = riga.ID
            Assert.Equal(riga.IDProduzione, db.ProdRiga.Single(Function(r) r.ID = id).IDProduzione)
            Dim dettagli = db.ProdDettaglio.Where(Function(d) d.IDProduzioneRiga = id).OrderBy(Function(d) d.ID).ToList()
            Assert.Equal(CInt(imp.LstCampi.Where(AddressOf ProduzioneCfg.isQuantita).Select(Function(c) CStr(riga.GetType().GetProperty(c.sKey).GetValue(riga, Nothing))).Single()), dettagli.Count)
            Dim numeri = dettagli.Select(Function(d) CInt(d.D004.Substring(d.D004.Length - 4))).OrderBy(Function(n) n).ToList()
            Assert.Equal(Enumerable.Range(numeri(0), numeri.Count), numeri)
            risultato.Add(dettagli)
        Next
        Return risultato
    End Function

    ''' <summary>Una riga a larghezza fissa: coppie valore, larghezza.</summary>
    Private Shared Function Fissa(ParamArray campi() As Object) As String
        Dim riga As String = ""
        For i As Integer = 0 To campi.Length - 1 Step 2
            riga &= CStr(campi(i)).PadRight(CInt(campi(i + 1)))
        Next
        Return riga
    End Function

    Private Shared Function Scrivi(ParamArray righe() As String) As String
        Dim nome As String = Path.Combine(Path.GetTempPath(), "targhett-" & Guid.NewGuid().ToString("N") & ".prn")
        File.WriteAllLines(nome, righe)
        Return nome
    End Function
End Class
