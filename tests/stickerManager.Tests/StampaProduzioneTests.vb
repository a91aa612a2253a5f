Imports System.IO
Imports System.Windows.Forms
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' frmStampaProduzione (Stampa > PDF): Stampa sequenza su una produzione, una riga o un dettaglio fa
''' i PDF della sola selezione, con il riepilogo ZPL dello stabilimento 01; Esporta sequenza scrive lo
''' zip della produzione; senza produzione il messaggio della finestra; il pacchetto esportato si reimporta (PrintManager.importa come il menu
''' Stampa > ImportProduzione) con modulo, allegato e file del gestionale; uno zip rovinato dà il
''' messaggio del codice.
''' </summary>
<Collection("db")>
Public Class StampaProduzioneTests

    ''' <summary>Una produzione di due righe (un dettaglio ciascuna) di un articolo il cui modulo
    ''' (A083) ha il campo ChiaveArticolo mappato su P150, come da frmGestioneModuliPDF.</summary>
    Private Class Produzione
        Public IDProduzione As Integer
        Public Articolo As String
        Public Modulo As String
        Public IDRighe As New List(Of Integer)

        ''' <summary>
        ''' The optional year is written to R002 of both rows, and passing Nothing leaves it empty,
        ''' which SenzaAnnoESuDueSettimane uses to print a production with no year.
        ''' </summary>
        Public Sub New(Optional ByVal anno As String = "2024")
            Dim ctx As New stickerDBDataContext
            ' Eight hex characters from a new GUID make the article and module names unique for
            ' each instance, so repeated runs and the second production in the same test don't
            ' collide on ChiaveArticolo or Modulo.
            Dim sfx As String = Guid.NewGuid().ToString("N").Substring(0, 8)
            Articolo = "ART" & sfx
            Modulo = "Mod" & sfx
            ' The article names its module in A083, and that name links it to the ModuliPDF row
            ' inserted below, which the print looks up.
            ctx.Articolo.InsertOnSubmit(New Articolo With {.ChiaveArticolo = Articolo, .A083 = Modulo, .A051 = "01", .Stato = "OK", .UserIns = "test", .DataIns = Now})
            ' The ID falls between 700000 and 799998, so it is always six digits and PadLeft(6,
            ' "0"c) in the assertions leaves it unchanged.
            IDProduzione = 700000 + New Random().Next(99999)
            For i As Integer = 0 To 1
                ' Gli ID dai contatori, come in ProduzioneManager.import; la linea (R004 per lo stabilimento 01) resta vuota.
                Dim idRiga As Integer = ctx.getContatore("ProdRiga")
                ' Both rows carry the same production, article and values and differ only in ID,
                ' so printing the whole production gives one label per detail, two in all.
                ctx.ProdRiga.InsertOnSubmit(New ProdRiga With {.ID = idRiga, .IDProduzione = IDProduzione, .ChiaveArticolo = Articolo, .R002 = anno, .R003 = "07", .R005 = "2024", .R007 = "1", .R008 = "07", .UserIns = "test", .DataIns = Now.Date})
                ctx.ProdDettaglio.InsertOnSubmit(New ProdDettaglio With {.ID = ctx.getContatore("ProdDettaglio"), .IDProduzioneRiga = idRiga, .D004 = "S" & sfx & i, .UserIns = "test", .DataIns = Now})
                ' IDRighe keeps insertion order, so IDRighe(1) is the second row that the test
                ' selects on its own.
                IDRighe.Add(idRiga)
            Next
            ' A single SubmitChanges stores the article, both rows and both details.
            ctx.SubmitChanges()

            ' The template is a one-page A4 PDF built in memory with a form text field named
            ' ChiaveArticolo, the field that the mapping below ties to P150.
            Dim mem As New MemoryStream
            Dim doc As New Document(PageSize.A4)
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, mem)
            doc.Open()
            doc.Add(New Paragraph("Etichetta"))
            writer.AddAnnotation(New TextField(writer, New iTextSharp.text.Rectangle(50, 700, 300, 720), "ChiaveArticolo").GetTextField())
            ' Closing the document also ends the writer, so mem.ToArray afterwards returns the
            ' complete PDF bytes.
            doc.Close()
            Dim pdf As New ModuliPDFDataContext
            Dim m As New ModuliPDF With {.Modulo = Modulo, .Formato = "A4", .DatiPDF = New System.Data.Linq.Binary(mem.ToArray()), .UserIns = "test", .DataIns = Now}
            pdf.ModuliPDF.InsertOnSubmit(m)
            ' The module is submitted on its own first, and m.ID is read only after that, so the
            ' mapping row gets the ID stored for the module.
            pdf.SubmitChanges()
            ' The mapping P150 is checked again after reimport in EsportaEReimportaProduzione.
            pdf.MappaModuli.InsertOnSubmit(New MappaModuli With {.ID = m.ID, .CampoModulo = "ChiaveArticolo", .CampoInterno = "P150"})
            pdf.SubmitChanges()
        End Sub
    End Class

    ''' <summary>Chiude la finestra delle segnalazioni (modale) se compare, tenendone il numero.</summary>
    Private Class RispostaSegnalazioni
        Implements IDisposable
        ''' <summary>
        ''' A Windows Forms timer ticks on the UI thread's message loop, so it still fires while a
        ''' modal dialog runs its own loop inside a button click.
        ''' </summary>
        Private WithEvents timer As New Timer With {.Interval = 100}
        Public ReadOnly Testi As New List(Of String)
        Public Sub New()
            timer.Start()
        End Sub
        ''' <summary>
        ''' Each tick records the label text of the first visible dlgSegnalazioni and the first cell
        ''' of each grid row, joined by " | ", then closes the dialog so the code that opened it can
        ''' continue.
        ''' </summary>
        Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
            For Each f As Form In Application.OpenForms
                Dim d As dlgSegnalazioni = TryCast(f, dlgSegnalazioni)
                If d Is Nothing OrElse Not d.Visible Then Continue For
                Testi.Add(d.lblNumAvvisi.Text & ": " & String.Join(" | ", d.grdSegnalazione.GetRows().Select(Function(r) CStr(r.Cells(0).Value))))
                d.Close()
                ' Closing removes the form from OpenForms, so enumeration stops right after it
                ' instead of continuing over a changed collection.
                Exit For
            Next
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class

    ''' <summary>Pagine dei PDF della cartella di stampa della produzione.</summary>
    Private Shared Function PagineStampate(ByVal idProduzione As Integer) As Integer
        ' All folders under PathPDF are searched whose name ends with the six-digit ID, for
        ' example "712345". Assert.Single requires exactly one, so each new print must leave a
        ' single folder, and the pages of all its PDFs are added up.
        Dim cartelle = Directory.GetDirectories(Manager.CFGManager.PathPDF, "*", SearchOption.AllDirectories).Where(Function(d) d.EndsWith(idProduzione.ToString().PadLeft(6, "0"c))).ToList()
        Assert.Single(cartelle)
        Return Directory.GetFiles(cartelle(0), "*.pdf").Sum(Function(f) New PdfReader(f).NumberOfPages)
    End Function

    Private Shared Sub Seleziona(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal colonna As String, ByVal valore As Object)
        ' CStr on both sides lets an integer ID match the grid cell value. First throws if no row
        ' matches, which fails the test.
        Dim riga = grid.GetRows().First(Function(r) CStr(r.Cells(colonna).Value) = CStr(valore))
        ' Setting Row makes that row current, and the form's buttons act on the current row.
        grid.Row = riga.RowIndex
    End Sub

    <Fact>
    Public Sub StampaEdEsportaSequenza()
        ' Settings are reloaded from storage before the individual overrides below.
        Manager.CFGManager.caricaImpostazioni()
        ' Preset 0 (altri test cambiano lo stabilimento nelle impostazioni).
        Manager.CFGManager.BaseUtil = "SytavioBaseUtil"
        Dim p As New Produzione
        ' Una produzione il cui modulo non c'è più.
        Dim senzaModulo As New Produzione
        Dim ctxModuli As New ModuliPDFDataContext
        Dim idSenzaModulo As Integer = ctxModuli.ModuliPDF.Single(Function(m) m.Modulo = senzaModulo.Modulo).ID
        ctxModuli.MappaModuli.DeleteAllOnSubmit(ctxModuli.MappaModuli.Where(Function(m) m.ID = idSenzaModulo))
        ctxModuli.ModuliPDF.DeleteAllOnSubmit(ctxModuli.ModuliPDF.Where(Function(m) m.ID = idSenzaModulo))
        ctxModuli.SubmitChanges()

        ' Every message box gets the Si answer and its text is recorded, and warning dialogs are
        ' closed, so nothing modal blocks the synchronous PerformClick calls.
        Using risposta As New RispostaMessaggio("Si"), avvisi As New RispostaSegnalazioni, f As New frmStampaProduzione
            f.Show()
            ' Intera produzione: un'etichetta per dettaglio.
            Seleziona(f.grdProduzioni, "IDProduzione", p.IDProduzione)
            f.btnStampaSequenza.PerformClick()
            ' Two details give two pages.
            Assert.Equal(2, PagineStampate(p.IDProduzione))
            ' Testo is the text of the last message box shown.
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmStampaProduzione_004, risposta.Testo)

            ' Una sola riga (Sì alla domanda): solo la sua etichetta.
            f.btnRighe.PerformClick()
            Seleziona(f.grdRighe, "ID", p.IDRighe(1))
            f.btnStampaSequenza.PerformClick()
            ' The count drops from 2 to 1, so reprinting leaves only the new PDFs in the
            ' production's folder.
            Assert.Equal(1, PagineStampate(p.IDProduzione))

            ' Un solo dettaglio della riga.
            f.btnDettaglio.PerformClick()
            ' The current row from the previous step is still selected, and its only detail gives
            ' one page.
            f.btnStampaSequenza.PerformClick()
            Assert.Equal(1, PagineStampate(p.IDProduzione))

            ' Esporta sequenza: lo zip della produzione.
            f.btnProduzione.PerformClick()
            ' Back in production view, the production is selected again before exporting.
            Seleziona(f.grdProduzioni, "IDProduzione", p.IDProduzione)
            f.btnEsportaSequenza.PerformClick()
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmStampaProduzione_005, risposta.Testo)
            ' Exactly one zip whose name ends with the production ID must exist somewhere under
            ' pathTXT.
            Assert.Single(Directory.GetFiles(Manager.CFGManager.pathTXT, "*" & p.IDProduzione & ".zip", SearchOption.AllDirectories))

            ' Riepilogo dello stabilimento 01 (ZPL in PathTMP) dopo la stampa.
            Manager.CFGManager.CodStabilimento = "01"
            Manager.CFGManager.EsportaRiepilogativo = True
            ' Finally restores plant "04" and the flags even if an assertion fails, so later steps
            ' and other tests see the defaults.
            Try
                f.chkEsportaDati.Checked = True
                f.btnStampaSequenza.PerformClick()
                Dim riepilogo As String = File.ReadAllText(Path.Combine(Manager.CFGManager.PathTMP, "Riepilogo.txt"))
                ' Splitting on the marker and subtracting one counts its occurrences. For example,
                ' "x^FD>:ARTa y^FD>:ARTa" splits into 3 pieces, giving 2, one per detail.
                Assert.Equal(2, riepilogo.Split(New String() {"^FD>:" & p.Articolo}, StringSplitOptions.None).Length - 1)
            Finally
                Manager.CFGManager.CodStabilimento = "04"
                Manager.CFGManager.EsportaRiepilogativo = False
                f.chkEsportaDati.Checked = False
            End Try

            ' Stampa con PrintManagerVelvoro (PrintAction del preset Velvoro): i PDF nella cartella PDF.
            Manager.CFGManager.PrintAction = "PrintManagerVelvoro"
            Try
                f.btnStampaSequenza.PerformClick()
                Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmStampaProduzione_004, risposta.Testo)
                ' These PDFs are searched only at the top level of PathPDF, by the pattern
                ' *_<six-digit ID>_*.pdf, and together they must hold two pages.
                Assert.Equal(2, Directory.GetFiles(Manager.CFGManager.PathPDF, "*_" & p.IDProduzione.ToString().PadLeft(6, "0"c) & "_*.pdf").Sum(Function(x) New PdfReader(x).NumberOfPages))
            Finally
                Manager.CFGManager.PrintAction = "PrintManager"
            End Try

            ' Nessuna produzione in elenco.
            f.txtCercaArticolo.Text = "NESSUNO" & p.Articolo
            ' Searching for an article that doesn't exist empties the production list, and
            ' printing then shows message 003.
            f.cmdCerca.PerformClick()
            f.btnStampaSequenza.PerformClick()
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmStampaProduzione_003, risposta.Testo)
            ' No warning dialog has appeared in any of the steps so far.
            Assert.Empty(avvisi.Testi)

            ' PrintManagerVelvoro senza il modulo della produzione: la pagina di avviso (A4), su un
            ' foglio allegati di 210x100 mm, ruotata e scalata dentro il foglio.
            Manager.CFGManager.PrintAction = "PrintManagerVelvoro"
            ' 210 and 100 mm in points (72/25.4 per mm) are about 595.3 and 283.5, which gives the
            ' expected page size of 595 x 283.
            Manager.CFGManager.allegatiPageWidth = "210"
            Manager.CFGManager.allegatiPageHeight = "100"
            Try
                f.txtCercaArticolo.Text = senzaModulo.Articolo
                f.cmdCerca.PerformClick()
                Seleziona(f.grdProduzioni, "IDProduzione", senzaModulo.IDProduzione)
                f.btnStampaSequenza.PerformClick()
                Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmStampaProduzione_004, risposta.Testo)
                ' Exactly one warning dialog appeared, and it names the missing module.
                Assert.Contains(senzaModulo.Modulo, Assert.Single(avvisi.Testi))
                Dim reader As New PdfReader(Directory.GetFiles(Manager.CFGManager.PathPDF, "*_" & senzaModulo.IDProduzione.ToString().PadLeft(6, "0"c) & "_*.pdf").Single())
                Assert.Equal(New Single() {595, 283}, New Single() {reader.GetPageSize(1).Width, reader.GetPageSize(1).Height})
                ' La matrice "a b c d e f cm" con cui la pagina 595x842 è posta sul foglio.
                Dim tok As New PRTokeniser(reader.GetPageContent(1))
                Dim numeri As New List(Of Double)
                While tok.NextToken() AndAlso Not (tok.TokenType = PRTokeniser.TK_OTHER AndAlso tok.StringValue = "cm")
                    If tok.TokenType = PRTokeniser.TK_NUMBER Then numeri.Add(Double.Parse(tok.StringValue, Globalization.CultureInfo.InvariantCulture))
                End While
                ' The last six numbers before "cm" are the matrix a b c d e f.
                Dim m As Double() = numeri.Skip(numeri.Count - 6).ToArray()
                ' The page corners (0,0) and (595,842) are mapped as x' = a·x + c·y + e and y' =
                ' b·x + d·y + f. For example, the matrix 0 0.4756 -0.4756 0 400.5 0 (a quarter
                ' turn scaled by 283/595) sends them to (400.5, 0) and (0, 283), both inside the
                ' sheet within the 1-point tolerance.
                For Each angolo As Double() In New Double()() {New Double() {0, 0}, New Double() {595, 842}}
                    Dim x As Double = m(0) * angolo(0) + m(2) * angolo(1) + m(4)
                    Dim y As Double = m(1) * angolo(0) + m(3) * angolo(1) + m(5)
                    Assert.InRange(x, -1, 596)
                    Assert.InRange(y, -1, 284)
                Next
                reader.Close()
            Finally
                Manager.CFGManager.PrintAction = "PrintManager"
                ' The allegati sheet size is set back to 450 x 320 for the tests that follow.
                Manager.CFGManager.allegatiPageWidth = "450"
                Manager.CFGManager.allegatiPageHeight = "320"
            End Try
        End Using
    End Sub

    ''' <summary>Una produzione senza anno si stampa (anno 0000 nel nome della cartella); righe di due
    ''' settimane si esportano in uno zip per settimana, tutti e due nella cartella dello stabilimento.</summary>
    <Fact>
    Public Sub SenzaAnnoESuDueSettimane()
        Manager.CFGManager.caricaImpostazioni()
        Manager.CFGManager.BaseUtil = "SytavioBaseUtil"
        Using risposta As New RispostaMessaggio("OK")
            ' With a production that has no year, the label data is filled in by Elabora and then
            ' printed directly through PrintManager.
            Dim p As New Produzione(Nothing)
            Dim id As String = p.IDProduzione.ToString().PadLeft(6, "0"c)
            ' "Call New ..." calls Elabora on an instance that is never kept in a variable.
            Call New SytavioBaseUtil(True).Elabora(p.IDProduzione)
            Assert.True(New PrintManager().stampa(0, CStr(p.IDProduzione)))
            Assert.Equal(2, PagineStampate(p.IDProduzione))
            ' For ID 712345 the folder pattern is "*000007712345", with 0000 in place of the
            ' missing year.
            Assert.Single(Directory.GetDirectories(Manager.CFGManager.PathPDF, "*000007" & id, SearchOption.AllDirectories))

            ' Un'altra produzione, la cui seconda etichetta passa alla settimana 08 (colonna di PrintPDF
            ' con l'etichetta Settimana).
            p = New Produzione()
            id = p.IDProduzione.ToString().PadLeft(6, "0"c)
            Call New SytavioBaseUtil(True).Elabora(p.IDProduzione)
            Dim ctx As New stickerDBDataContext
            ' The PrintPDF column for the week is found through its translation in the base
            ' language, because its real column name is known only at run time.
            Dim cSettimana As String = ctx.TraduzioneCampo.First(Function(t) t.Tabella = "PrintPDF" AndAlso t.Lingua = Manager.CFGManager.LinguaBase AndAlso t.Traduzione = Manager.CFGManager.lblSettimana).Campo
            ' ToList runs the query first, and Last then takes the row with the highest ID in
            ' memory, which is the second label.
            Dim seconda As PrintPDF = ctx.PrintPDF.Where(Function(r) r.IDUtente = 0).OrderBy(Function(r) r.ID).ToList().Last()
            ' Reflection sets the property named by cSettimana, and only this row moves to week
            ' 08.
            seconda.GetType().GetProperty(cSettimana).SetValue(seconda, "08", Nothing)
            ctx.SubmitChanges()
            Assert.True(New PrintManager().esporta(0, CStr(p.IDProduzione)))
            Dim zip As String() = Directory.GetFiles(Manager.CFGManager.pathTXT, "*" & id & ".zip", SearchOption.AllDirectories)
            ' The two-character prefix of each zip name is dropped and the names are sorted, so
            ' the comparison doesn't depend on file order: one zip per week.
            Assert.Equal(New String() {"202407" & id & ".zip", "202408" & id & ".zip"}, zip.Select(Function(z) Path.GetFileName(z).Substring(2)).OrderBy(Function(n) n).ToArray())
            ' The folder two levels above each zip must be pathTXT itself. GetFullPath and TrimEnd
            ' make the paths comparable whatever separators they end with.
            Assert.All(zip, Sub(z) Assert.Equal(Path.GetFullPath(Manager.CFGManager.pathTXT).TrimEnd(Path.DirectorySeparatorChar), Path.GetFullPath(Path.GetDirectoryName(Path.GetDirectoryName(z)))))
            Assert.Empty(risposta.Testi)
        End Using
    End Sub

    ''' <summary>Un PDF di una pagina, per gli allegati.</summary>
    Private Shared Sub CreaPdf(ByVal percorso As String)
        ' The folder is created first so the FileStream can open the path. Closing the document
        ' ends the writer and the file.
        Directory.CreateDirectory(Path.GetDirectoryName(percorso))
        Dim doc As New Document(PageSize.A4)
        PdfWriter.GetInstance(doc, New FileStream(percorso, FileMode.Create))
        doc.Open()
        doc.Add(New Paragraph("Schema"))
        doc.Close()
    End Sub

    <Fact>
    Public Sub EsportaEReimportaProduzione()
        Manager.CFGManager.caricaImpostazioni()
        ' Preset 0 (altri test cambiano lo stabilimento nelle impostazioni).
        Manager.CFGManager.BaseUtil = "SytavioBaseUtil"
        Dim p As New Produzione
        Dim ctx As New stickerDBDataContext
        Dim nomeAllegato As String = "Schema" & p.Articolo & ".pdf"
        ' The file goes under pathAllegati\doc, and the Allegati row stores the matching relative
        ' path "doc/...".
        CreaPdf(Path.Combine(Manager.CFGManager.pathAllegati, "doc", nomeAllegato))
        ctx.Allegati.InsertOnSubmit(New Allegati With {.ChiaveArticolo = p.Articolo, .NomeDoc = "Schema", .TipoDoc = Manager.CFGManager.allegatoSchemaElettrici, .PathDoc = "doc/" & nomeAllegato, .Copie = 1, .Sequenza = 1, .Stato = "OK", .UserIns = "test", .DataIns = Now})
        ' Line "01" of plant "4", with stampaSchemi set, is added only if missing, and the cleanup
        ' at the end of the test removes it.
        If Not ctx.GestioneLineeProd.Any(Function(l) l.Linea = "01" AndAlso l.Stabilimento = "4") Then
            ctx.GestioneLineeProd.InsertOnSubmit(New GestioneLineeProd With {.Stabilimento = "4", .Linea = "01", .stampaSchemi = True, .UserIns = "test", .DataIns = Now, .UserMod = "test", .DataMod = Now})
        End If
        ctx.SubmitChanges()
        ' A fresh temp folder ending in a separator receives the order file that the import writes
        ' for plant "04".
        Dim cartellaGestionale As String = Path.Combine(Path.GetTempPath(), "erp-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(cartellaGestionale)
        Dim pdf As New ModuliPDFDataContext
        ' An existing row for "04" is reused and only its PathFile is redirected to this folder.
        If Not pdf.GestionaleStabilimento.Any(Function(g) g.IDStabilimento = "04") Then
            pdf.GestionaleStabilimento.InsertOnSubmit(New GestionaleStabilimento With {.IDStabilimento = "04", .CodiceGestionale = "G04", .PathFile = cartellaGestionale, .TipoOrdine = "OP"})
        Else
            pdf.GestionaleStabilimento.Single(Function(g) g.IDStabilimento = "04").PathFile = cartellaGestionale
        End If
        pdf.SubmitChanges()

        Using risposta As New RispostaMessaggio("Si"), avvisi As New RispostaSegnalazioni
            ' Esportazione come da Esporta sequenza.
            Dim util As IBaseUtil = Activator.CreateInstance(GetType(IBaseUtil).Assembly.GetType("stickerManager." & Manager.CFGManager.BaseUtil), New Object() {True})
            util.Elabora(p.IDProduzione)
            ' The P150, P044 and P164 values of the label rows, in ID order, are recorded so they
            ' can be compared after reimport.
            Dim valori = ctx.PrintPDF.Where(Function(r) r.IDUtente = 0).OrderBy(Function(r) r.ID).Select(Function(r) r.P150 & "|" & r.P044 & "|" & r.P164).ToList()
            Assert.True(New PrintManager().esporta(0, CStr(p.IDProduzione)))
            Dim zip As String = Directory.GetFiles(Manager.CFGManager.pathTXT, "*" & p.IDProduzione & ".zip", SearchOption.AllDirectories).Single()

            ' Altra installazione: niente righe di stampa, modulo e allegati.
            ctx.cancellaPrintPDF(0)
            ctx.Allegati.DeleteAllOnSubmit(ctx.Allegati.Where(Function(a) a.ChiaveArticolo = p.Articolo))
            ctx.SubmitChanges()
            Dim idModulo As Integer = pdf.ModuliPDF.Single(Function(m) m.Modulo = p.Modulo).ID
            pdf.MappaModuli.DeleteAllOnSubmit(pdf.MappaModuli.Where(Function(m) m.ID = idModulo))
            pdf.ModuliPDF.DeleteAllOnSubmit(pdf.ModuliPDF.Where(Function(m) m.ID = idModulo))
            pdf.SubmitChanges()
            ' Prima del pacchetto, uno zip senza testata con i soli allegati.
            Dim parti As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            ' The package is unpacked, and a second zip holding only Allegati.xml is built and
            ' imported first, before the full package.
            FileUtils.estraiZIPfile(zip, parti)
            Dim senzaTestata As String = parti & ".zip"
            FileUtils.creaZipFile(senzaTestata, New List(Of String) From {Path.Combine(parti, "Allegati.xml")}, 7, True)
            ' EsportaGestionale is on only for the import, which writes the order file into the
            ' temp folder; Finally turns it off again.
            Manager.CFGManager.EsportaGestionale = True
            Try
                Assert.True(New PrintManager().importa(New String() {senzaTestata, zip}))
            Finally
                Manager.CFGManager.EsportaGestionale = False
            End Try

            ' A new context reads the database as the import left it, not the rows cached by the
            ' old one.
            ctx = New stickerDBDataContext
            Assert.Equal(valori, ctx.PrintPDF.Where(Function(r) r.IDUtente = 0).OrderBy(Function(r) r.ID).Select(Function(r) r.P150 & "|" & r.P044 & "|" & r.P164).ToList())
            Dim modulo As ModuliPDF = New ModuliPDFDataContext().ModuliPDF.Single(Function(m) m.Modulo = p.Modulo)
            Assert.Equal("P150", modulo.MappaModuli.Single().CampoInterno)
            Dim allegato As Allegati = ctx.Allegati.Single(Function(a) a.ChiaveArticolo = p.Articolo)
            ' The attachment row has been recreated, and its file exists at pathAllegati plus the
            ' imported PathDoc.
            Assert.True(File.Exists(Path.Combine(Manager.CFGManager.pathAllegati, allegato.PathDoc)), allegato.PathDoc)
            ' Due etichette, ciascuna con lo schema del suo articolo.
            Assert.Equal(4, PagineStampate(p.IDProduzione))
            ' Exactly one order file for plant 04 must exist, and it must contain the *RO* and
            ' *CC* markers.
            Dim ordine As String = File.ReadAllText(Directory.GetFiles(cartellaGestionale, "ORD_*_04_*.SARA.txt").Single())
            Assert.Contains("*RO*", ordine)
            Assert.Contains("*CC*", ordine)
            Assert.Empty(avvisi.Testi)

            ' Uno zip rovinato: il messaggio del controllo dei file.
            Dim rovinato As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
            ' A text file with the .zip extension can't be read as an archive.
            File.WriteAllText(rovinato, "non sono uno zip")
            ' ThrowsAny accepts any exception type, and only the message is checked.
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Function() New PrintManager().importa(New String() {rovinato}))
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.PrintManager_segnalazione031, ex.Message)
            File.Delete(rovinato)
            Directory.Delete(cartellaGestionale, True)
        End Using
        ' La linea (anche quella reimportata dal pacchetto) e lo stabilimento gestionale del test non
        ' restano agli altri test.
        ctx = New stickerDBDataContext
        ' Lines for both "4" and "04" are removed, since the reimported package can also bring a
        ' line, and the plant "04" row is removed as well.
        ctx.GestioneLineeProd.DeleteAllOnSubmit(ctx.GestioneLineeProd.Where(Function(l) l.Linea = "01" AndAlso (l.Stabilimento = "4" OrElse l.Stabilimento = "04")))
        ctx.SubmitChanges()
        pdf = New ModuliPDFDataContext
        pdf.GestionaleStabilimento.DeleteAllOnSubmit(pdf.GestionaleStabilimento.Where(Function(g) g.IDStabilimento = "04"))
        pdf.SubmitChanges()
    End Sub
End Class
