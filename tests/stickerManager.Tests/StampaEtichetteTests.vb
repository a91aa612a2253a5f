Imports System.IO
Imports System.Data.SqlClient
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Nuova produzione e sue etichette, per ciascuno dei cinque stabilimenti (preset di frmImpostazioni):
''' etichette PrintPDF dello stabilimento (src/Database/Etichette), due articoli con quantità 2 e 1
''' salvati con SalvaProduzione, BaseUtil.Elabora, PrintManager.stampa; nel PDF della cartella di
''' produzione una pagina per pezzo con il codice dell'articolo nel campo mappato (Torlano: e l'immagine
''' che l'articolo sceglie, letta dalla cartella immagini relativa; Pelvonix: EAN-13 e DataMatrix dove le
''' righe di PrintImmagine li mettono); file e gruppi per linea, anno e settimana della produzione.
''' </summary>
<Collection("db")>
Public Class StampaEtichetteTests

    <Fact>
    Public Sub Sytavio()
        ' Sytavio uses the Dranetro import and article managers; the other plants use managers
        ' named after themselves.
        StampaProduzione("Sytavio", "DranetroImportManager", "DranetroArticoloImpl")
    End Sub

    <Fact>
    Public Sub Velvoro()
        StampaProduzione("Velvoro", "VelvoroImportManager", "VelvoroArticoloImpl")
    End Sub

    <Fact>
    Public Sub Evdafen()
        StampaProduzione("Evdafen", "EvdafenImportManager", "EvdafenArticoloImpl")
    End Sub

    <Fact>
    Public Sub Torlano()
        StampaProduzione("Torlano", "TorlanoImportManager", "TorlanoArticoloImpl")
    End Sub

    <Fact>
    Public Sub Pelvonix()
        StampaProduzione("Pelvonix", "PelvonixImportManager", "PelvonixArticoloImpl")
    End Sub

    ''' <summary>
    ''' dlgSceltaArticolo in nuova produzione: doppio clic sull'articolo, quantità 0 in dlgQtaArticolo,
    ''' il messaggio la rifiuta e la produzione resta senza righe.
    ''' </summary>
    <Fact>
    Public Sub QuantitaZeroRifiutata()
        Manager.CFGManager.caricaImpostazioni()
        ' "ART0" plus eight uppercase hex digits gives a key that is unique in Articolo.
        Dim chiave As String = "ART0" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Dim db As New stickerDBDataContext
        db.Articolo.InsertOnSubmit(New Articolo With {.ChiaveArticolo = chiave, .Stato = "1", .UserIns = "test", .DataIns = Now})
        db.SubmitChanges()

        ' passo records progress: 0 before the handler runs, 1 once it has started, 2 after the
        ' double click has returned; the assertion requires 2.
        Dim passo As Integer = 0
        Dim scelta As New dlgSceltaArticolo
        ' Both dialogs are modal, so two 150 ms timers drive them from inside their own message
        ' loops.
        Using risposta As New RispostaMessaggio("OK"), f As New frmImportazioneProduzione, tScelta As New System.Windows.Forms.Timer With {.Interval = 150}, tQta As New System.Windows.Forms.Timer With {.Interval = 150}
            f.Show()
            ' Clears any texts raised while the production form opened, so only the quantity check
            ' is counted.
            risposta.Testi.Clear()
            AddHandler tQta.Tick, Sub()
                                      ' ToList copies OpenForms first, because pressing Save can
                                      ' close a form while the list is walked.
                                      For Each q As dlgQtaArticolo In System.Windows.Forms.Application.OpenForms.OfType(Of dlgQtaArticolo)().ToList()
                                          If q.Visible Then
                                              q.txtQta.Value = 0
                                              q.btnSalva.PerformClick()
                                          End If
                                      Next
                                  End Sub
            AddHandler tScelta.Tick, Sub()
                                         ' The handler runs once: it returns until the choice
                                         ' dialog is visible, and passo stops a second run while
                                         ' the nested quantity dialog keeps messages flowing.
                                         If Not scelta.Visible OrElse passo > 0 Then Return
                                         passo = 1
                                         tScelta.Stop()
                                         Try
                                             Dim righe = scelta.GridEXArticoli.GetRows()
                                             ' FindIndex gives the grid position of the inserted
                                             ' article, or -1 if it was not listed.
                                             scelta.GridEXArticoli.Row = Array.FindIndex(righe, Function(r) CType(r.DataRow, Articolo).ChiaveArticolo = chiave)
                                             ' OnDoubleClick is protected, so it is called by
                                             ' reflection to raise DoubleClick exactly as a user
                                             ' would.
                                             GetType(System.Windows.Forms.Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(scelta.GridEXArticoli, New Object() {EventArgs.Empty})
                                             passo = 2
                                         Finally
                                             ' In Finally, so the choice dialog closes even if the
                                             ' double click throws and aggiungiArticolo can return
                                             ' instead of hanging.
                                             scelta.btnSalva.PerformClick()
                                         End Try
                                     End Sub
            tQta.Start()
            tScelta.Start()
            ' aggiungiArticolo shows the choice dialog modally and blocks; the timers do all the
            ' clicking.
            scelta.aggiungiArticolo(f)
            Assert.Equal(2, passo)
            Assert.Equal(New String() {"Impossibile inserire quantità negative o nulle"}, risposta.Testi.ToArray())
            ' The rejected quantity leaves the production grid with no rows.
            Assert.Equal(0, f.GridEXProduzione.RowCount)
        End Using
        ' scelta is created outside Using, so it is disposed here.
        scelta.Dispose()
    End Sub

    ''' <summary>dlgSceltaArticolo senza produzione: doppio clic sull'articolo, quantità 3 confermata ed
    ''' Esci; la scelta resta nell'elenco restituito.</summary>
    <Fact>
    Public Sub SceltaConDoppioClic()
        Dim chiave As String = "ART0" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Dim db As New stickerDBDataContext
        db.Articolo.InsertOnSubmit(New Articolo With {.ChiaveArticolo = chiave, .Stato = "1", .UserIns = "test", .DataIns = Now})
        db.SubmitChanges()
        Dim scelta As New dlgSceltaArticolo
        Using tScelta As New System.Windows.Forms.Timer With {.Interval = 150}, tQta As New System.Windows.Forms.Timer With {.Interval = 150}
            AddHandler tQta.Tick, Sub()
                                      For Each q As dlgQtaArticolo In System.Windows.Forms.Application.OpenForms.OfType(Of dlgQtaArticolo)().ToList()
                                          If q.Visible Then
                                              ' Quantity 3 is accepted, unlike 0 in the previous
                                              ' test.
                                              q.txtQta.Value = 3
                                              q.btnSalva.PerformClick()
                                          End If
                                      Next
                                  End Sub
            AddHandler tScelta.Tick, Sub()
                                         If Not scelta.Visible Then Return
                                         tScelta.Stop()
                                         Try
                                             scelta.GridEXArticoli.Row = Array.FindIndex(scelta.GridEXArticoli.GetRows(), Function(r) CType(r.DataRow, Articolo).ChiaveArticolo = chiave)
                                             GetType(System.Windows.Forms.Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(scelta.GridEXArticoli, New Object() {EventArgs.Empty})
                                         Finally
                                             ' Esci closes the dialog, and the choice already made
                                             ' stays in the returned list.
                                             scelta.btnEsci.PerformClick()
                                         End Try
                                     End Sub
            tQta.Start()
            tScelta.Start()
            ' selezionaArticolo2 blocks while the dialog is shown, then returns pairs of article
            ' and quantity.
            Dim scelti = scelta.selezionaArticolo2(chiave)
            Assert.Equal(chiave & " x3", String.Join(", ", scelti.Select(Function(s) s.articolo.ChiaveArticolo & " x" & s.qta)))
        End Using
        scelta.Dispose()
    End Sub

    ''' <summary>Esegue un file T-SQL (blocchi separati da GO) su StickerDB.</summary>
    Private Shared Sub EseguiScript(ByVal file As String)
        Using cn As New SqlConnection(stickerManager.My.MySettings.Default.stickerDBConnectionString)
            cn.Open()
            ' GO is a batch separator, not T-SQL, so the text is split on lines holding only GO
            ' before anything is run.
            Dim blocchi As String() = System.Text.RegularExpressions.Regex.Split(IO.File.ReadAllText(file), "^\s*GO\s*$", System.Text.RegularExpressions.RegexOptions.Multiline)
            For Each blocco As String In blocchi
                ' Blocks that are only whitespace, such as the text after a final GO, are skipped.
                If blocco.Trim() = "" Then Continue For
                Using cmd As New SqlCommand(blocco, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>La colonna di PrintPDF che porta l'etichetta data nella lingua base.</summary>
    Private Shared Function Colonna(ByVal etichetta As String) As String
        Dim campo As String = Nothing
        ' campo starts as Nothing and is filled through the out parameter; the callers treat
        ' Nothing as "no column has this label".
        Call New ModuliPDFDataContext().getCampoTraduzione("PrintPDF", etichetta, Manager.CFGManager.LinguaBase, campo)
        Return campo
    End Function

    ''' <summary>Le stringhe scritte dal flusso e dai suoi XObject (i campi appiattiti sono XObject annidati).</summary>
    Private Shared Sub LeggiTesti(ByVal contenuto As Byte(), ByVal risorse As PdfDictionary, ByVal testi As List(Of String))
        Dim tok As New PRTokeniser(contenuto)
        While tok.NextToken()
            ' Every string operand in the stream is collected, whatever text operator uses it.
            If tok.TokenType = PRTokeniser.TK_STRING Then testi.Add(tok.StringValue)
        End While
        Dim xobj As PdfDictionary = If(risorse Is Nothing, Nothing, CType(PdfReader.GetPdfObject(risorse.Get(PdfName.Xobject)), PdfDictionary))
        If xobj Is Nothing Then Return
        For Each k As PdfName In xobj.Keys
            Dim s = TryCast(PdfReader.GetPdfObject(xobj.Get(k)), PRStream)
            ' Form XObjects are searched with their own resources, and images are skipped; this
            ' reaches text inside imported pages and flattened fields.
            If s IsNot Nothing AndAlso Not PdfName.Image.Equals(s.Get(PdfName.Subtype)) Then LeggiTesti(PdfReader.GetStreamBytes(s), CType(PdfReader.GetPdfObject(s.Get(PdfName.Resources)), PdfDictionary), testi)
        Next
    End Sub

    ''' <summary>Le immagini disegnate, anche dentro gli XObject annidati (pagina importata, campi appiattiti).</summary>
    Private Shared Function ContaImmagini(ByVal risorse As PdfDictionary) As Integer
        Dim xobj As PdfDictionary = If(risorse Is Nothing, Nothing, CType(PdfReader.GetPdfObject(risorse.Get(PdfName.Xobject)), PdfDictionary))
        If xobj Is Nothing Then Return 0
        Dim n As Integer = 0
        For Each k As PdfName In xobj.Keys
            Dim s = CType(PdfReader.GetPdfObject(xobj.Get(k)), PdfDictionary)
            ' An image counts 1, and any other XObject adds the images in its resources; a page
            ' holding a form with two images gives 2.
            n += If(PdfName.Image.Equals(s.Get(PdfName.Subtype)), 1, ContaImmagini(CType(PdfReader.GetPdfObject(s.Get(PdfName.Resources)), PdfDictionary)))
        Next
        Return n
    End Function

    Private Shared Function TestiPagina(ByVal reader As PdfReader, ByVal pagina As Integer) As List(Of String)
        Dim elenco As New List(Of String)
        LeggiTesti(reader.GetPageContent(pagina), CType(PdfReader.GetPdfObject(reader.GetPageN(pagina).Get(PdfName.Resources)), PdfDictionary), elenco)
        Return elenco
    End Function

    Private Sub StampaProduzione(ByVal stabilimento As String, ByVal produzioneManager As String, ByVal articoliManager As String)
        Dim radice As String = SqlServerFixture.CartellaRadice()
        Manager.CFGManager.caricaImpostazioni()
        ' The BaseUtil class name is built from the plant, for example "TorlanoBaseUtil", and
        ' created by reflection before Elabora.
        Manager.CFGManager.BaseUtil = stabilimento & "BaseUtil"
        Manager.CFGManager.ProduzioneManager = produzioneManager
        Manager.CFGManager.ArticoliManager = articoliManager
        ' Each run gets a fresh PDF folder, so the file search at the end sees only this run's
        ' output.
        Manager.CFGManager.PathPDF = Path.Combine(Path.GetTempPath(), "pdf-" & Guid.NewGuid().ToString("N"))
        ' Loads this plant's PrintPDF labels; Finally reloads the Sytavio ones.
        EseguiScript(Path.Combine(radice, "src", "Database", "Etichette", "EtichettePrintPDF_" & stabilimento & ".sql"))
        ' Torlano: anche il codice a barre dell'articolo (P114), che codifica il codice a sei caratteri di P050.
        If stabilimento = "Torlano" Then Call New stickerDBDataContext().ExecuteCommand("INSERT INTO dbo.TraduzioneCampo (Tabella, Campo, Lingua, Traduzione) VALUES ('PrintPDF', 'P114', {0}, 'Codice a barre')", Manager.CFGManager.LinguaBase)
        ' Created before Try, so Finally can always dispose it.
        Dim risposta As New RispostaMessaggio("OK")
        Try
            ' Il tracciato delle righe dello stabilimento, con le sue etichette di ProdRiga (come al Load
            ' di frmImportazioneProduzione).
            stickerManager.My.MySettings.Default("ProduzioneConfig") = "ConfigurationFiles\ProduzioneConfig" & If(stabilimento = "Sytavio", "", "_" & stabilimento) & ".xml"
            Dim importatore As IImportazioneProduzione = CType(Activator.CreateInstance(Type.GetType("stickerManager." & produzioneManager & ", stickerManager")), IImportazioneProduzione)
            ' settaNomeCampi fills LstCampi, which maps field names to ProdRiga properties for the
            ' rows below.
            importatore.settaNomeCampi()
            risposta.Testi.Clear()
            ' Six uppercase hex digits shared by the module, the article keys and the values, so
            ' the PDF checks match only this run.
            Dim sigla As String = Guid.NewGuid().ToString("N").Substring(0, 6).ToUpper()
            ' Modulo AcroForm con il codice articolo e un valore dell'articolo (Articolo A003 / A004).
            Dim nomeModulo As String = "ET" & sigla
            Dim filePDF As String = Path.Combine(Path.GetTempPath(), nomeModulo & ".pdf")
            ' A 300×200-point page with two AcroForm text fields, "Codice" and "Valore", which
            ' MappaModuli maps to PrintPDF columns.
            Dim doc As New Document(New iTextSharp.text.Rectangle(300, 200))
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, New FileStream(filePDF, FileMode.Create))
            doc.Open()
            doc.Add(New Paragraph("Etichetta"))
            writer.AddAnnotation(New TextField(writer, New iTextSharp.text.Rectangle(20, 150, 280, 170), "Codice").GetTextField())
            writer.AddAnnotation(New TextField(writer, New iTextSharp.text.Rectangle(20, 120, 280, 140), "Valore").GetTextField())
            doc.Close()
            ' leggiModulo registers the module and returns it with the ID that the mappings use.
            Dim modulo As ModuliPDF = New PDFManager().leggiModulo(filePDF, False, Nothing)
            Dim cArticolo As String = Colonna("ChiaveArticolo")
            ' The value comes from the column labelled "Articolo A003", or from A004 if that label
            ' is missing; campoValore chooses the matching Articolo property.
            Dim cValore As String = If(Colonna("Articolo A003"), Colonna("Articolo A004"))
            Dim campoValore As String = If(Colonna("Articolo A003") Is Nothing, "A004", "A003")
            Dim ctxModuli As New ModuliPDFDataContext
            ctxModuli.MappaModuli.InsertOnSubmit(New MappaModuli With {.ID = modulo.ID, .CampoModulo = "Codice", .CampoInterno = cArticolo})
            ctxModuli.MappaModuli.InsertOnSubmit(New MappaModuli With {.ID = modulo.ID, .CampoModulo = "Valore", .CampoInterno = cValore})
            ctxModuli.SubmitChanges()

            ' Due articoli; il modulo va nelle colonne dell'articolo da cui ciascuno stabilimento lo prende.
            Dim db As New stickerDBDataContext
            Dim articoli As New List(Of Articolo)
            For i As Integer = 1 To 2
                Dim a As New Articolo With {.ChiaveArticolo = "ART" & sigla & i, .Stato = "1", .UserIns = "test", .DataIns = Now}
                a.A001 = a.ChiaveArticolo : a.A002 = "EVDAFEN"
                ' The module name is written into every article column that a plant might read it
                ' from, so each plant finds it.
                For Each c As String In New String() {"A005", "A011", "A040", "A071", "A083"}
                    a.GetType().GetProperty(c).SetValue(a, nomeModulo, Nothing)
                Next
                a.GetType().GetProperty(campoValore).SetValue(a, "VAL" & sigla & i, Nothing)
                ' Torlano: A051 pieno sceglie l'immagine Inmetro_Ncc.png della cartella immagini (relativa).
                If stabilimento = "Torlano" AndAlso i = 1 Then a.A051 = "NCC"
                ' Pelvonix: A032 è l'EAN-13 dell'etichetta.
                If stabilimento = "Pelvonix" Then a.A032 = "4006381333931"
                db.Articolo.InsertOnSubmit(a)
                articoli.Add(a)
            Next
            db.SubmitChanges()

            ' Testata come da dlgCampiObbligatoriProduzione, righe come da aggiungiArticoloAProduzione,
            ' nelle colonne di ProdRiga che il tracciato dello stabilimento nomina.
            Dim valori As New Dictionary(Of String, String) From {{"Anno", "2024"}, {"Settimana", "07"}, {"Data", "12/02/2024"}, {"Mese", "02"}, {"Giorno", "12"}, {"Linea", "01"}, {"Ordine", "ORD1"}, {"PalletSize", "10"}, {"MatricolaStart", "100"}, {"MatricolaIniziale", "100"}}
            Dim righe As New List(Of ProdRiga)
            Dim qta As Integer() = {2, 1}
            For i As Integer = 0 To 1
                Dim r As New ProdRiga
                For Each c As ProduzioneCfg.Campo In importatore.LstCampi
                    If valori.ContainsKey(c.nome) Then r.GetType().GetProperty(c.sKey).SetValue(r, valori(c.nome), Nothing)
                Next
                stickerManager.ProduzioneManager.nuovaRigaDaArticolo(articoli(i), r)
                ' isQuantita finds the quantity field; rows get 2 and 1 pieces, so three labels in
                ' all.
                r.GetType().GetProperty(importatore.LstCampi.Find(AddressOf ProduzioneCfg.isQuantita).sKey).SetValue(r, qta(i).ToString(), Nothing)
                righe.Add(r)
            Next
            Assert.True(importatore.SalvaProduzione(righe, Nothing), String.Join(" / ", risposta.Testi))
            ' SalvaProduzione writes the production ID back into the rows.
            Dim idProduzione As Integer = CInt(righe(0).IDProduzione)

            ' Pelvonix: EAN-13 (P032) e DataMatrix (P132, posizione 1) sull'etichetta.
            If stabilimento = "Pelvonix" Then
                db.PrintImmagine.InsertOnSubmit(New PrintImmagine With {.Campo = "P032", .Layout = 0, .Posizione = 1, .Sinistra = 5, .Sotto = 5, .Larghezza = 40, .Altezza = 20, .Scala = 0, .Rotazione = 0})
                db.PrintImmagine.InsertOnSubmit(New PrintImmagine With {.Campo = "P132", .Layout = 0, .Posizione = 1, .Sinistra = 60, .Sotto = 5, .Larghezza = 20, .Altezza = 20, .Scala = 0, .Rotazione = 0})
                db.SubmitChanges()
            End If
            ' The True argument goes to the plant's BaseUtil constructor; Elabora fills PrintPDF
            ' for the production.
            Dim util As IBaseUtil = CType(Activator.CreateInstance(Type.GetType("stickerManager." & Manager.CFGManager.BaseUtil & ", stickerManager"), New Object() {True}), IBaseUtil)
            util.Elabora(idProduzione)
            ' For example, a P049 of "ABC123XY" must give a P114 of "*ABC123*".
            If stabilimento = "Torlano" Then Assert.All(db.PrintPDF.Where(Function(r) r.IDUtente = 0).ToList(), Sub(r) Assert.Equal("*" & r.P049.Substring(0, 6) & "*", r.P114))
            Directory.CreateDirectory(Manager.CFGManager.PathFileImmagine)
            Using img As New System.Drawing.Bitmap(8, 8)
                ' An 8×8 blank PNG with the file name that A051 "NCC" selects, in the relative
                ' image folder.
                img.Save(Path.Combine(Manager.CFGManager.PathFileImmagine, "Inmetro_Ncc.png"), System.Drawing.Imaging.ImageFormat.Png)
            End Using
            Dim stampante As New PrintManager()
            Dim avvisi As New List(Of String)
            AddHandler stampante.segnalazioniPresenti, Sub(l) avvisi.AddRange(l)
            ' stampa(0, …) prints the PrintPDF rows of user 0; any warnings are collected and
            ' shown if it fails.
            Assert.True(stampante.stampa(0, Nothing), String.Join(" / ", avvisi))
            Assert.Empty(risposta.Testi)

            Dim files As String() = Directory.GetFiles(Manager.CFGManager.PathPDF, "*.pdf", SearchOption.AllDirectories)
            Dim pagine As New List(Of List(Of String))
            Dim pagineConImmagine As Integer = 0
            For Each f As String In files
                Dim reader As New PdfReader(f)
                For p As Integer = 1 To reader.NumberOfPages
                    pagine.Add(TestiPagina(reader, p))
                    ' Counts pages that have at least one image, searched through nested XObjects.
                    If ContaImmagini(CType(PdfReader.GetPdfObject(reader.GetPageN(p).Get(PdfName.Resources)), PdfDictionary)) > 0 Then pagineConImmagine += 1
                Next
                reader.Close()
            Next
            ' Velvoro aggiunge il foglio pallet (modulo "A0", qui senza modello: pagina di avviso) a ogni pallet chiuso.
            Assert.Equal(If(stabilimento = "Velvoro", 5, 3), pagine.Count)
            ' Una sola segnalazione per foglio pallet: ogni riga è stampata in un solo gruppo.
            Assert.Equal(If(stabilimento = "Velvoro", 2, 0), avvisi.Count)
            ' Torlano draws an image on the two pieces of article 1 only; Pelvonix draws barcodes
            ' on all three pages.
            Assert.Equal(If(stabilimento = "Torlano", 2, If(stabilimento = "Pelvonix", 3, 0)), pagineConImmagine)
            If stabilimento = "Pelvonix" Then Assert.All(pagine, Sub(testi) Assert.Contains("4006381333931", String.Concat(testi)))
            ' Gruppi e file per linea (01, Sytavio la prende dall'articolo); anno e settimana della testata, dove
            ' non vengono dalla data della riga.
            If stabilimento <> "Sytavio" Then Assert.All(files, Sub(f) Assert.Contains("_01_", Path.GetFileName(f)))
            If stabilimento <> "Evdafen" AndAlso stabilimento <> "Pelvonix" Then Assert.All(files, Sub(f) Assert.Contains("202407", Path.GetFileName(f)))
            ' Article 1 has quantity 2, so two pages carry its key and its value; article 2 has
            ' one page.
            Assert.Equal(2, Enumerable.Count(pagine, Function(t) t.Contains(articoli(0).ChiaveArticolo) AndAlso t.Contains("VAL" & sigla & "1")))
            Assert.Equal(1, Enumerable.Count(pagine, Function(t) t.Contains(articoli(1).ChiaveArticolo) AndAlso t.Contains("VAL" & sigla & "2")))
        Finally
            Dim dbi As New stickerDBDataContext
            ' The Pelvonix barcode rows are removed so that other plants' runs do not draw them.
            dbi.PrintImmagine.DeleteAllOnSubmit(dbi.PrintImmagine.Where(Function(r) r.Campo = "P032" OrElse r.Campo = "P132"))
            dbi.SubmitChanges()
            stickerManager.My.MySettings.Default("ProduzioneConfig") = "ConfigurationFiles\ProduzioneConfig.xml"
            ' Reloads the field names for the default layout set on the line above.
            Call New DranetroImportManager().settaNomeCampi()
            risposta.Dispose()
            EseguiScript(Path.Combine(radice, "src", "Database", "Etichette", "EtichettePrintPDF_Sytavio.sql"))
            ' Reloading the settings undoes the overrides of BaseUtil, the managers and PathPDF.
            Manager.CFGManager.caricaImpostazioni()
        End Try
    End Sub
End Class
