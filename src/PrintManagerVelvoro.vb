Imports System.IO
Imports iTextSharp.text.pdf
Imports log4net
Imports stickerManager.Manager

Public Class PrintManagerVelvoro
    Implements IPrintAction

    Private Class prodStampa
        Public produzione As PrintPDF
        Public IDUtente As Integer = 0
        Public IDProduzione As String
        Public Stabilimento As String
        Public Linea As String
        Public Anno As String
        Public Settimana As String
        Public Formato As String
        Public Modulo As String
        Public articolo As String
    End Class
    ''' <summary>
    ''' Modulo pages keep their own size. All other types are placed on the configured sheet, and an
    ''' Allegato contributes only its first page.
    ''' </summary>
    Private Enum TipoFile
        Modulo
        Allegato
        Avviso
        Altro
    End Enum
    Private IDUtente As Integer = Nothing
    Private IDProduzione As String = Nothing
    Private IDStabilimento As String = Nothing
    Private NomeStabilimento As String = Nothing
    Private mydataContext As New stickerDBDataContext
    Private PDFdataContext As New ModuliPDFDataContext

    'codici campi per PrintPDF
    Private cStabilimento As String = Nothing
    Private cIDProduzione As String = Nothing
    Private cIDProdRiga As String = Nothing
    Private cIDProdDettaglio As String = Nothing
    Private cLinea As String = Nothing
    Private cAnno As String = Nothing
    Private cSettimana As String = Nothing
    Private cModulo As String = Nothing
    Private cArticolo As String = Nothing
    Private cPadre As String = Nothing
    Private cArticoloPadre As String = Nothing
    Private cNote3 As String = Nothing

    ''' <summary>
    ''' Messages collect for the life of the instance, and each segnalazioniPresenti event passes
    ''' the whole list.
    ''' </summary>
    Private lstSegnalazioni As New List(Of String)
    Public Event segnalazioniPresenti(ByVal Segnalazioni As System.Collections.Generic.List(Of String)) Implements IPrintAction.segnalazioniPresenti
    Public Event importProduzioneAvviata() Implements IPrintAction.importProduzioneAvviata
    Public Event importProduzioneTerminata() Implements IPrintAction.importProduzioneTerminata
    Public Event exportProduzioneAvviata() Implements IPrintAction.exportProduzioneAvviata
    Public Event exportProduzioneTerminata() Implements IPrintAction.exportProduzioneTerminata
    Public Event stampaAvviata() Implements stickerManager.IPrintAction.stampaAvviata
    Public Event stampaTerminata() Implements stickerManager.IPrintAction.stampaTerminata
    Public Sub New()
        ' The user becomes 0 and the production Nothing, so later calls must pass both values.
        MyClass.New(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Inizializza il proceso di stampa per l'utente e la produzione specificati.
    ''' In mancanza di IDProduzione si considera tutte le produzioni.
    ''' In mancanza di IDUtente si considera tutte le produzioni.
    ''' </summary>
    ''' <param name="IDUtente"></param>
    ''' <param name="IDProduzione"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal IDUtente As Integer, ByVal IDProduzione As String)
        'set dati produzione
        Me.IDUtente = IDUtente
        Me.IDProduzione = IDProduzione
        ' Field names are looked up by label in the base language. A failed lookup leaves the
        ' field Nothing.
        cStabilimento = GetCampoProprieta(CFGManager.lblStabilimento, CFGManager.LinguaBase)
        cIDProduzione = GetCampoProprieta("IDProduzione", CFGManager.LinguaBase)
        cIDProdRiga = GetCampoProprieta("IDProdRiga", CFGManager.LinguaBase)
        cIDProdDettaglio = GetCampoProprieta("IDProdDettaglio", CFGManager.LinguaBase)
        cLinea = GetCampoProprieta(CFGManager.lblLinea, CFGManager.LinguaBase)
        cAnno = GetCampoProprieta(CFGManager.lblAnno, CFGManager.LinguaBase)
        cSettimana = GetCampoProprieta(CFGManager.lblSettimana, CFGManager.LinguaBase)
        cModulo = GetCampoProprieta(CFGManager.lblModulo, CFGManager.LinguaBase)
        cArticolo = GetCampoProprieta("ChiaveArticolo", CFGManager.LinguaBase)
        cPadre = GetCampoProprieta("ArticoloPadre", CFGManager.LinguaBase)
        cArticoloPadre = GetCampoProprieta(CFGManager.lblArticoloPadre, CFGManager.LinguaBase)
        ' cNote3 is looked up in the Articolo table, not in PrintPDF. It and cPadre are not part
        ' of the required-field check.
        cNote3 = GetCampoProprieta(CFGManager.LblNote3, CFGManager.LinguaBase, "Articolo")
        ' Missing field names are only reported here. stampa checks them again and refuses to
        ' print.
        If Me.cIDProduzione Is Nothing OrElse _
            Me.cIDProdRiga Is Nothing OrElse _
            Me.cIDProdDettaglio Is Nothing OrElse _
            Me.cStabilimento Is Nothing OrElse _
            Me.cLinea Is Nothing OrElse _
            Me.cAnno Is Nothing OrElse _
             Me.cSettimana Is Nothing OrElse _
             Me.cModulo Is Nothing OrElse _
             Me.cArticolo Is Nothing Then
            LogManager.GetLogger("PrintManager").Warn("Mappatura campi PrintPDF non corretta.")
            lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione001)
        End If
        Try
            ' Without a production, the plant of the user's first PrintPDF row is taken.
            If IDProduzione Is Nothing Then
                Dim ProdGrouped = From p In mydataContext.PrintPDF _
            Where p.IDUtente = IDUtente _
            Select p.GetType().GetProperty(cStabilimento).GetValue(p, Nothing)
                IDStabilimento = CStr(ProdGrouped.FirstOrDefault)
            Else
                Dim ProdGrouped = From p In mydataContext.PrintPDF _
                        Where p.IDUtente = IDUtente _
                        Select New prodStampa With { _
                            .IDProduzione = CStr(p.GetType().GetProperty(cIDProduzione).GetValue(p, Nothing)), _
                        .Stabilimento = CStr(p.GetType().GetProperty(cStabilimento).GetValue(p, Nothing))}
                ' The list is materialized so the filter below runs in memory on the projected
                ' values.
                Dim ListaGruppi = ProdGrouped.ToList()
                Dim prodFiltrata = ListaGruppi.Where(Function(p) p.IDProduzione = IDProduzione)
                IDStabilimento = prodFiltrata.Select(Function(p) p.Stabilimento).FirstOrDefault
            End If
        Catch ex As Exception
            LogManager.GetLogger("PrintManager").Error("Errore in recupero dati di produzione.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Seleziona le linee di come stampare e quali buttare e quali allegare.
    ''' </summary>
    ''' <param name="nuovaGestioneLinee"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function setGestioneStampaPerLinea(ByVal nuovaGestioneLinee As System.Collections.Generic.List(Of getGestioneLineeProdResult)) As Boolean Implements stickerManager.IPrintAction.setGestioneStampaPerLinea
    End Function

    ''' <summary>
    ''' Ritorna la gestione della stampa per linea
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getGestioneStampaPerLinea() As System.Collections.Generic.List(Of getGestioneLineeProdResult) Implements stickerManager.IPrintAction.getGestioneStampaPerLinea
        Return Nothing
    End Function

    ''' <summary>
    ''' Carica i dati delle produzioni da stampare
    ''' </summary>
    ''' <param name="lstFileProduzione"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function importa(ByVal lstFileProduzione() As String) As Boolean Implements stickerManager.IPrintAction.importa
    End Function

    ''' <summary>
    ''' Esporta le informazioni di produzione raggruppandole per stabilimento 
    ''' in una sottocartella col nome dello stabilimento.
    ''' </summary>
    ''' <param name="IDUtente"></param>
    ''' <param name="IDProduzione"></param>
    ''' <param name="pathEsportazione">Path in cui esportare i dati.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function esporta(Optional ByVal IDUtente As Integer = Nothing, Optional ByVal IDProduzione As String = Nothing, Optional ByVal pathEsportazione As String = Nothing) As Boolean Implements stickerManager.IPrintAction.esporta
    End Function

    ''' <summary>
    ''' Stampa la produzione
    ''' </summary>
    ''' <param name="idUtente"></param>
    ''' <param name="idProduzione"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function stampa(Optional ByVal idUtente As Integer = Nothing, Optional ByVal idProduzione As String = Nothing) As Boolean Implements stickerManager.IPrintAction.stampa
        Try
            Dim gruppoProdotti As List(Of getGruppiStampaProduzioneResult)
            ' An Integer compared to Nothing is compared to 0, so passing 0 falls back to the user
            ' given to the constructor.
            If idUtente = Nothing Then
                idUtente = Me.IDUtente
            End If
            If idProduzione Is Nothing Then
                idProduzione = Me.IDProduzione
            End If

            'controllo campi PrintPDF
            If Me.cIDProduzione Is Nothing OrElse _
                    Me.cIDProdRiga Is Nothing OrElse _
                    Me.cIDProdDettaglio Is Nothing OrElse _
                    Me.cStabilimento Is Nothing OrElse _
                    Me.cLinea Is Nothing OrElse _
                    Me.cAnno Is Nothing OrElse _
                     Me.cSettimana Is Nothing OrElse _
                     Me.cModulo Is Nothing OrElse _
                     Me.cArticolo Is Nothing Then
                Return False
            End If

            '' lancia evento inizio stampa
            RaiseEvent stampaAvviata()

            ' No production (Nothing) means every production of the user, not production 0.
            gruppoProdotti = mydataContext.getGruppiStampaProduzione(idUtente, If(idProduzione Is Nothing, New Integer?(), CInt(idProduzione))).ToList

            If gruppoProdotti.Count > 0 Then
                ' The first group sets the plant, production and year for the folder and for the
                ' consistency check.
                Dim Stabilimento As getGruppiStampaProduzioneResult = gruppoProdotti(0)

                ' The production folder is emptied and recreated on every print.
                CreaCartellaDiProduzione(Stabilimento.IDUtente, Stabilimento.IDProduzione, Stabilimento.Stabilimento, Stabilimento.Anno, Stabilimento.Settimana)

                'itero attraverso le linee raggruppate per stabilimento e genero la stampa per ogni linea
                For Each linea As getGruppiStampaProduzioneResult In gruppoProdotti
                    ' Every group must share the first group's user, production, plant and year;
                    ' week, line and format may differ. A mismatch throws, so the state update
                    ' below never runs.
                    If Stabilimento.IDUtente = linea.IDUtente _
                     And Stabilimento.IDProduzione = linea.IDProduzione _
                     And Stabilimento.Stabilimento = linea.Stabilimento _
                     And Stabilimento.Anno = linea.Anno Then
                        ''seleziono tutte le righe della linea corrente
                        Dim lstRighe As List(Of getRigheGruppoStampaProduzioneResult) = mydataContext.getRigheGruppoStampaProduzione(linea.IDUtente, linea.IDProduzione, linea.Stabilimento, linea.Linea, linea.Anno, linea.Settimana, linea.Formato).ToList
                        'Genera la stampa delle righe di produzione della linea corrente
                        stampaRigheProduzione(lstRighe, linea.IDUtente, linea.IDProduzione, linea.Stabilimento, linea.Anno, linea.Settimana, linea.Linea, linea.Formato)
                        Application.DoEvents()
                    Else
                        Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione032)
                    End If
                Next

                Dim myConnectionSQL As New Microsoft.SqlServer.Management.Common.ServerConnection(New System.Data.SqlClient.SqlConnection(My.MySettings.Default.stickerDBConnectionString))
                Dim StrSQLAgg As String = ""
                'aggiorno lo stato della produzione in modo tale da inibire ulteriori aggiornamenti
                StrSQLAgg = "UPDATE ProdRiga SET STATO=1 WHERE IdProduzione=" & CInt(gruppoProdotti(0).IDProduzione).ToString()
                ' The rows are marked printed only after every line has printed without an
                ' exception.
                myConnectionSQL.ExecuteNonQuery(StrSQLAgg)
            Else
                LogManager.GetLogger("PrintManager").Warn("Nessun gruppo di produzione da stampare.")
            End If
            ' True is also returned when there are no groups to print.
            Return True
        Catch ex As Exception
            LogManager.GetLogger("PrintManager.Stampa").Error("Errore in stampa produzione.", ex)
            lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione010 & ": " & ex.Message)
            Return False
        Finally
            'lancio evento di fine stampa
            If stampa Then RaiseEvent stampaTerminata()
            'lancio evento messaggi al completamento di stampa
            If lstSegnalazioni.Count > 0 Then
                RaiseEvent segnalazioniPresenti(lstSegnalazioni)
            End If
        End Try
    End Function

    ''' <summary>
    ''' Carica dalle proprieta' Pxxx di PrintPDF il nome del campo
    ''' </summary>
    ''' <param name="strProprieta"></param>
    ''' <param name="strLingua">La lingua nel formato locale (es. it-IT, en-US, ecc.)</param>
    ''' <returns></returns>
    ''' <remarks>Richiamare sempre questo metodo perche' solleva le eccezioni ed effettua il log.</remarks>
    Private Function GetCampoProprieta(ByVal strProprieta As String, strLingua As String) As String
        Dim strCampo As String = Nothing
        Try
            ' strCampo is filled by the procedure's output parameter. Any error is logged and
            ' Nothing is returned.
            PDFdataContext.getCampoTraduzione("PrintPDF", strProprieta, strLingua, strCampo)
            Return strCampo
        Catch ex As Exception
            LogManager.GetLogger("PrintManager").Error("Errore in caricamento campo Pxxx da PrintPDF per il campo " & strProprieta & ".", ex)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Carica dalle proprieta' xxx della tabella specificata il nome del campo
    ''' </summary>
    ''' <param name="strProprieta"></param>
    ''' <param name="strLingua">La lingua nel formato locale (es. it-IT, en-US, ecc.)</param>
    ''' <returns></returns>
    ''' <remarks>Richiamare sempre questo metodo perche' solleva le eccezioni ed effettua il log.</remarks>
    Private Function GetCampoProprieta(ByVal strProprieta As String, strLingua As String, strTabella As String) As String
        Dim strCampo As String = Nothing
        Try
            PDFdataContext.getCampoTraduzione(strTabella, strProprieta, strLingua, strCampo)
            Return strCampo
        Catch ex As Exception
            LogManager.GetLogger("PrintManager").Error("Errore in caricamento campo xxx da " & strTabella & " per il campo " & strProprieta & ".", ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Crea se non esiste, la cartella dello stabilimento.
    ''' </summary>
    ''' <param name="IDUtente"></param>
    ''' <param name="IDProduzione"></param>
    ''' <param name="Stabilimento"></param>
    ''' <param name="Anno"></param>
    ''' <param name="Settimana"></param>
    ''' <remarks></remarks>
    Private Sub CreaCartellaDiProduzione(ByVal IDUtente As String, ByVal IDProduzione As String, Optional ByVal Stabilimento As String = Nothing, Optional ByVal Anno As String = Nothing, Optional ByVal Settimana As String = Nothing)
        ' For example, plant "7", Anno Nothing and production "42" give PathPDF\07\07_0000_000042.
        Try
            Dim vStrPathProduzione As String = CFGManager.PathPDF
            Dim strNome As String = ""
            Dim LineaoCliente As String = "00"
            If Not My.Computer.FileSystem.DirectoryExists(Manager.CFGManager.PathPDF) Then
                My.Computer.FileSystem.CreateDirectory(Manager.CFGManager.PathPDF)
            End If
            If Stabilimento IsNot Nothing Then LineaoCliente = Stabilimento.PadLeft(2, "0")
            strNome = strNome & LineaoCliente
            vStrPathProduzione = My.Computer.FileSystem.CombinePath(vStrPathProduzione, LineaoCliente)
            If Not My.Computer.FileSystem.DirectoryExists(vStrPathProduzione) Then My.Computer.FileSystem.CreateDirectory(vStrPathProduzione)
            strNome = strNome & "_" & IIf(Anno Is Nothing, "0000", Anno) & "_" & IDProduzione.PadLeft(6, "0")
            vStrPathProduzione = My.Computer.FileSystem.CombinePath(vStrPathProduzione, strNome)
            If Not My.Computer.FileSystem.DirectoryExists(vStrPathProduzione) Then
                My.Computer.FileSystem.CreateDirectory(vStrPathProduzione)
            Else
                ' An existing folder is deleted with all its content and then recreated, so files
                ' from an earlier print of the same production are lost.
                My.Computer.FileSystem.DeleteDirectory(vStrPathProduzione, FileIO.DeleteDirectoryOption.DeleteAllContents)
                System.Threading.Thread.Sleep(50)
                My.Computer.FileSystem.CreateDirectory(vStrPathProduzione)
            End If
        Catch ex As Exception
            LogManager.GetLogger("PrintManager.CreaCartellaDiProduzione").Error("Errore in stampa produzione.", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the template once per row and merges the pages, along with any warning pages, into one
    ''' document per line. Any row failure throws and ends the whole line.
    ''' </summary>
    Private Sub stampaRigheProduzione(ByVal righeProd As List(Of getRigheGruppoStampaProduzioneResult), ByVal IDUtente As String, ByVal IDProduzione As String, Optional ByVal Stabilimento As String = Nothing, Optional ByVal Anno As String = Nothing, Optional ByVal Settimana As String = Nothing, Optional ByVal Linea As String = Nothing, Optional ByVal Formato As String = Nothing)
        Dim strStatica As String = ""
        Dim ReadStream As MemoryStream = Nothing
        Dim nextStep As Boolean = True
        Dim ModuloCaricatoNome As String = ""
        Dim ModuloCaricatoArticolo As String = ""
        Dim CodiceModulo As String = ""
        Dim CodiceArticolo As String = ""
        ' Stamped template copies are written to this random folder under the system temp path.
        Dim PathTemp As String = System.IO.Path.GetTempPath & System.IO.Path.GetRandomFileName
        My.Computer.FileSystem.CreateDirectory(PathTemp)
        Dim pdfSalvataggioTest As String = ""
        Dim pdfFileSegnalazione As System.IO.MemoryStream = Nothing
        Dim lstFilePDF As List(Of System.IO.MemoryStream)
        Dim lstTipoFile As List(Of TipoFile)
        Dim ArticoloSpeciale As Boolean
        Try
            '' percorso che contiene lo stabilimento
            Dim percorsoStabilimento As String = CFGManager.PathPDF

            '' Nome file da creare
            Dim nomeFile As String = ""
            Dim nomeDirectory As String = ""

            Dim LineaoCliente As String = "00"

            If Not My.Computer.FileSystem.DirectoryExists(Manager.CFGManager.PathPDF) Then
                My.Computer.FileSystem.CreateDirectory(Manager.CFGManager.PathPDF)
            End If

            ' For example, Anno Nothing and IDProduzione "42" give "0000_000042".
            Dim IDProd As String = IIf(Anno Is Nothing, "0000", Anno) & "_" & IDProduzione.PadLeft(6, "0")
            Dim Progressivo As Integer = 0

            ''correggo nome Linea se nothing
            If Linea Is Nothing Then Linea = "00"

            ''verifico che il format sia valorizzato
            If Formato Is Nothing OrElse Formato = "" Then
                nomeDirectory = IDProd
                'si crea solo il file con codice stabilimento e linea
                nomeFile = IDProd & "_" & IIf(Linea Is Nothing, "00", Linea.PadLeft(2, "0")) & "__-" & Progressivo.ToString().PadLeft(3, "_") & ".pdf"
                nomeFile = My.Computer.FileSystem.CombinePath(percorsoStabilimento, nomeFile)
                ' The counter is raised until the name is unused, so an earlier print of the same
                ' line is kept and not overwritten.
                While System.IO.File.Exists(nomeFile)
                    Progressivo = Progressivo + 1
                    nomeFile = My.Computer.FileSystem.CombinePath(percorsoStabilimento, nomeDirectory & "_" & IIf(Linea Is Nothing, "00", Linea.PadLeft(2, "0")) & "__-" & Progressivo.ToString().PadLeft(3, "_") & ".pdf")
                End While

            Else
                nomeDirectory = IDProd
                'si crea solo il file con codice stabilimento, linea e formato
                nomeFile = IDProd & "_" & IIf(Linea Is Nothing, "00", Linea.PadLeft(2, "0")) & Formato.PadLeft(2, "_") & Progressivo.ToString().PadLeft(3, "_") & ".pdf"
                nomeFile = My.Computer.FileSystem.CombinePath(percorsoStabilimento, nomeFile)
                While System.IO.File.Exists(nomeFile)
                    Progressivo = Progressivo + 1
                    nomeFile = My.Computer.FileSystem.CombinePath(percorsoStabilimento, nomeDirectory & "_" & IIf(Linea Is Nothing, "00", Linea.PadLeft(2, "0")) & Formato.PadLeft(2, "_") & Progressivo.ToString().PadLeft(3, "_") & ".pdf")
                End While
            End If

            ''farlo solo se presente nel config
            If Not CFGManager.pathTestPDF.Trim() = "" Then
                If Not My.Computer.FileSystem.DirectoryExists(CFGManager.pathTestPDF) Then
                    My.Computer.FileSystem.CreateDirectory(CFGManager.pathTestPDF)
                End If

            End If

            Dim rdrModulo As iTextSharp.text.pdf.PdfReader = Nothing
            Dim stamperModulo As iTextSharp.text.pdf.PdfStamper = Nothing

            ''Genero per il PDF principale una collection di stream da concatenare nel documento globale 
            lstFilePDF = New List(Of System.IO.MemoryStream)
            lstTipoFile = New List(Of TipoFile)

            Dim modulo As String = Nothing
            Dim datiModuloCaricato As ModuliPDF = Nothing

            Dim mgrPDF As New PDFManager
            Dim CodiceArticoloTMP As String = Nothing

            ' The helper type is picked by name from CFGManager.BaseUtil and built with the
            ' argument True. An unknown name makes CreateInstance throw, which ends the line.
            Dim oUtil As IBaseUtil = Activator.CreateInstance(Type.GetType("stickerManager." & CFGManager.BaseUtil), New Object() {True})

            'carica dati del primo modulo
            If righeProd.Count > 0 Then

                '' carica nomeModulo
                ModuloCaricatoNome = righeProd(0).GetType.GetProperty(cModulo).GetValue(righeProd(0), Nothing)
                ' The first row's template is stamped before the loop so that strStatica and
                ' CodiceArticolo already match the first row. That row then goes through the reuse
                ' branch inside the loop.
                ModuloCaricatoArticolo = righeProd(0).GetType.GetProperty(cArticolo).GetValue(righeProd(0), Nothing)

                ''se il nome modulo è null o vuoto si salta il ciclo se invece è valorizzato confronto la ultima
                ''stampa fatta con quella da fare. Se sono uguali non ricarico il CodiceModulo
                If Not (ModuloCaricatoNome Is Nothing OrElse ModuloCaricatoNome.Length = 0) _
                 AndAlso Not (ModuloCaricatoArticolo Is Nothing OrElse ModuloCaricatoArticolo.Length = 0) Then

                    ''ricalcolo il modulo corrente se il articola è diverso dall'ultimo
                    If Not ModuloCaricatoArticolo = CodiceArticolo Then

                        CodiceArticolo = ModuloCaricatoArticolo

                        ''determina se cambiare o mantenere l'attuale modulo
                        If Not ModuloCaricatoNome = modulo Then
                            ''carica dati modulo
                            datiModuloCaricato = mgrPDF.caricaModulo(ModuloCaricatoNome)
                            ''aggiorna modulo corrente
                            modulo = ModuloCaricatoNome
                        End If

                        If Not datiModuloCaricato Is Nothing AndAlso Not datiModuloCaricato.DatiPDF Is Nothing Then
                            ' creo il reader che ci servirà più avanti
                            rdrModulo = New PdfReader(datiModuloCaricato.DatiPDF.ToArray)
                            ' se non si è creato uscirà da errore
                            If Not rdrModulo Is Nothing Then
                                'se presente un file modulo in stamping lo cancella
                                If Not strStatica = "" AndAlso System.IO.File.Exists(strStatica) Then System.IO.File.Delete(strStatica)

                                'creo nome file da creare con post elaborazione
                                strStatica = My.Computer.FileSystem.CombinePath(PathTemp, System.IO.Path.GetRandomFileName() & ".pdf")
                                ' Closing the stamper also closes this FileStream, which releases
                                ' strStatica so it can be reopened by PdfReader.
                                stamperModulo = New PdfStamper(rdrModulo, New System.IO.FileStream(strStatica, System.IO.FileMode.Create))

                                ' ''Post elaborazione moduli
                                '' esegue la post elaborazione nel caso le restituisca un nuovo filedi stampa le salvo in una path temporanea per effettuare la stampa del documento poi verranno cancellati a fine ciclo
                                oUtil.PostElabora(stamperModulo, righeProd(0))
                                stamperModulo.FormFlattening = False
                                stamperModulo.Close()
                                rdrModulo.Close()

                            Else

                                ''il modulo a cui fa riferimento questa riga di produzione non è stato trovato-->errore bloccante---> segnalazione bloccante!
                                Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione009, ModuloCaricatoNome, righeProd(0).GetType.GetProperty(cArticolo).GetValue(righeProd(0), Nothing), righeProd(0).ID)
                                lstSegnalazioni.Add(Errore)
                                pdfFileSegnalazione = creaSegnalazione(Errore)
                                If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then

                                    lstFilePDF.Add(pdfFileSegnalazione)
                                    lstTipoFile.Add(TipoFile.Avviso)
                                End If
                            End If
                        Else
                            'inserire segnalazione non presente il modulo nella lista
                            If datiModuloCaricato Is Nothing Then
                                Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione008, ModuloCaricatoNome, righeProd(0).GetType.GetProperty(cArticolo).GetValue(righeProd(0), Nothing), righeProd(0).ID)
                                lstSegnalazioni.Add(Errore)
                                pdfFileSegnalazione = creaSegnalazione(Errore)
                                If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then
                                    lstFilePDF.Add(pdfFileSegnalazione)
                                    lstTipoFile.Add(TipoFile.Avviso)
                                End If
                            Else
                                'aggiunto messaggio posizione nel pdf
                                Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione009, ModuloCaricatoNome, righeProd(0).GetType.GetProperty(cArticolo).GetValue(righeProd(0), Nothing), righeProd(0).ID)
                                lstSegnalazioni.Add(Errore)
                                pdfFileSegnalazione = creaSegnalazione(Errore)
                                If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then
                                    lstFilePDF.Add(pdfFileSegnalazione)
                                    lstTipoFile.Add(TipoFile.Avviso)
                                End If

                            End If
                        End If
                    End If

                Else
                    Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione007, righeProd(0).GetType.GetProperty(cArticolo).GetValue(righeProd(0), Nothing), righeProd(0).ID)
                    lstSegnalazioni.Add(Errore)
                    pdfFileSegnalazione = creaSegnalazione(Errore)
                    If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then
                        lstFilePDF.Add(pdfFileSegnalazione)
                        lstTipoFile.Add(TipoFile.Avviso)
                    End If
                End If
            End If

            '' ciclo tutti i record di stampa creando il relativ file Pdf generato 
            For Each Riga In righeProd
                Try
                    '' fa dare corpo alle finestre
                    System.Windows.Forms.Application.DoEvents()

                    ''PASSO 1: legge il nome del modulo dalla proprieta cModulo della riga di stampa
                    ModuloCaricatoNome = Riga.GetType.GetProperty(cModulo).GetValue(Riga, Nothing)
                    ModuloCaricatoArticolo = Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing)

                    If CFGManager.Debug Then
                        LogManager.GetLogger("PrintManagerVelvoro").Debug("Inizio stampa per codice articolo " & ModuloCaricatoArticolo & " per la riga PRINTPDF " & Riga.ID)
                    End If
                    ''se il nome modulo è null o vuoto si salta il ciclo se invece è valorizzato confronto la ultima
                    ''stampa fatta con quella da fare. Se sono uguali non ricarico il CodiceModulo
                    If Not (ModuloCaricatoNome Is Nothing OrElse ModuloCaricatoNome.Length = 0 OrElse ModuloCaricatoArticolo Is Nothing OrElse ModuloCaricatoArticolo.Length = 0) Then
                        ''ricalcolo il modulo corrente se il articola è diverso dall'ultimo
                        If Not ModuloCaricatoArticolo = CodiceArticolo Or Not ModuloCaricatoNome = modulo Then
                            ' A new stamped copy of the template is made whenever the article or
                            ' the template name changes, because PostElabora receives the row and
                            ' its output can differ per article.
                            CodiceArticolo = ModuloCaricatoArticolo

                            ''determina se cambiare o mantenere l'attuale modulo
                            If Not ModuloCaricatoNome = modulo Then
                                ''carica dati modulo
                                datiModuloCaricato = mgrPDF.caricaModulo(ModuloCaricatoNome)
                                ''aggiorna modulo corrente
                                modulo = ModuloCaricatoNome
                            End If

                            If Not datiModuloCaricato Is Nothing AndAlso Not datiModuloCaricato.DatiPDF Is Nothing Then
                                ' creo il reader che ci servirà più avanti
                                rdrModulo = New PdfReader(datiModuloCaricato.DatiPDF.ToArray)

                                ' se non si è creato uscirà da errore
                                If Not rdrModulo Is Nothing Then
                                    'creo nome file da creare con post elaborazione
                                    strStatica = My.Computer.FileSystem.CombinePath(PathTemp, System.IO.Path.GetRandomFileName() & ".pdf")
                                    stamperModulo = New PdfStamper(rdrModulo, New System.IO.FileStream(strStatica, System.IO.FileMode.Create))

                                    ' ''Post elaborazione moduli
                                    '' esegue la post elaborazione nel caso le restituisca un nuovo filedi stampa le salvo in una path temporanea per effettuare la stampa del documento poi verranno cancellati a fine ciclo
                                    oUtil.PostElabora(stamperModulo, Riga)
                                    stamperModulo.FormFlattening = False
                                    stamperModulo.Close()
                                    rdrModulo.Close()

                                    'inizio test generazione file per ogni singola riga stampata
                                    If Not CFGManager.pathTestPDF = "" AndAlso My.Computer.FileSystem.DirectoryExists(CFGManager.pathTestPDF) Then
                                        ' For example, IDUtente 5, production "42" and row ID 7
                                        ' give 5_42_0007.pdf. An existing file with that name is
                                        ' replaced.
                                        pdfSalvataggioTest = My.Computer.FileSystem.CombinePath(CFGManager.pathTestPDF, Riga.IDUtente & "_" & IDProduzione & "_" & Riga.ID.ToString.PadLeft(4, "0") & ".pdf")
                                        If My.Computer.FileSystem.FileExists(pdfSalvataggioTest) Then My.Computer.FileSystem.DeleteFile(pdfSalvataggioTest)
                                        stamperModulo = New PdfStamper(New PdfReader(strStatica), New FileStream(pdfSalvataggioTest, FileMode.Create))
                                    Else
                                        ReadStream = New MemoryStream()
                                        stamperModulo = New PdfStamper(New PdfReader(strStatica), ReadStream)
                                    End If
                                    ' fine test generazione file per ogni singola riga stampata

                                Else

                                    ''il modulo a cui fa riferimento questa riga di produzione non è stato trovato-->errore bloccante---> segnalazione bloccante!
                                    Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione009, ModuloCaricatoNome, Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing), Riga.ID)
                                    lstSegnalazioni.Add(Errore)
                                    pdfFileSegnalazione = creaSegnalazione(Errore)
                                    If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then
                                        lstFilePDF.Add(pdfFileSegnalazione)
                                        lstTipoFile.Add(TipoFile.Avviso)
                                    End If
                                End If
                            Else
                                'inserire segnalazione non presente il modulo nella lista
                                If datiModuloCaricato Is Nothing Then
                                    Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione008, ModuloCaricatoNome, Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing), Riga.ID)
                                    lstSegnalazioni.Add(Errore)
                                    pdfFileSegnalazione = creaSegnalazione(Errore)
                                    If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then
                                        lstFilePDF.Add(pdfFileSegnalazione)
                                        lstTipoFile.Add(TipoFile.Avviso)
                                    End If
                                Else
                                    'aggiunto messaggio posizione nel pdf
                                    Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione009, ModuloCaricatoNome, Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing), Riga.ID)
                                    lstSegnalazioni.Add(Errore)
                                    pdfFileSegnalazione = creaSegnalazione(Errore)
                                    If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then
                                        lstFilePDF.Add(pdfFileSegnalazione)
                                        lstTipoFile.Add(TipoFile.Avviso)
                                    End If

                                End If
                            End If
                        ElseIf Not datiModuloCaricato Is Nothing AndAlso Not datiModuloCaricato.DatiPDF Is Nothing Then
                            ''verifico che devo verificare se il modulo è cambiato

                            'inizio test generazione file per ogni singola riga stampata
                            If Not CFGManager.pathTestPDF = "" AndAlso My.Computer.FileSystem.DirectoryExists(CFGManager.pathTestPDF) Then
                                ' The row has the same article and template as the previous one,
                                ' so the already stamped copy in strStatica is reopened instead of
                                ' running PostElabora again. Without a loaded template nothing is
                                ' reopened: that template's warning page is already in the list.
                                pdfSalvataggioTest = My.Computer.FileSystem.CombinePath(CFGManager.pathTestPDF, Riga.IDUtente & "_" & IDProduzione & "_" & Riga.ID.ToString.PadLeft(4, "0") & ".pdf")
                                If My.Computer.FileSystem.FileExists(pdfSalvataggioTest) Then My.Computer.FileSystem.DeleteFile(pdfSalvataggioTest)
                                stamperModulo = New PdfStamper(New PdfReader(strStatica), New FileStream(pdfSalvataggioTest, FileMode.Create))
                            Else
                                ReadStream = New MemoryStream()
                                stamperModulo = New PdfStamper(New PdfReader(strStatica), ReadStream)
                            End If

                            ' fine test generazione file per ogni singola riga stampata

                        End If

                    Else
                        Dim Errore As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione007, Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing), Riga.ID)
                        lstSegnalazioni.Add(Errore)
                        pdfFileSegnalazione = creaSegnalazione(Errore)
                        If Not pdfFileSegnalazione Is Nothing AndAlso pdfFileSegnalazione.Length > 0 Then
                            lstFilePDF.Add(pdfFileSegnalazione)
                            lstTipoFile.Add(TipoFile.Avviso)
                        End If
                    End If

                    ' questa parte è troppo specifica e richiede un refactor moolto più ampio per essere generalizzata
                    'genero per il documento PDF principale solo i moduli con i dati inseriti

                    If Not stamperModulo Is Nothing Then
                        'inserisco le principali informazioni nel documento 
                        ' anche perchè se non si combina il file PDF non è completo
                        'genero una ciclo che configura tutti i possibili campi contenuti nel modulo pdf
                        For Each CampoMappato As MappaModuli In datiModuloCaricato.MappaModuli
                            CodiceModulo = CampoMappato.CampoInterno & " -> " & CampoMappato.CampoModulo
                            ' An empty internal field name, or a Nothing value, clears the form
                            ' field instead of leaving the template's text. A CampoInterno that is
                            ' not a property of the row makes GetProperty return Nothing and
                            ' throw, which aborts the whole line.
                            If Not CampoMappato.CampoInterno Is Nothing AndAlso Not CampoMappato.CampoInterno = String.Empty AndAlso Not Riga.GetType.GetProperty(CampoMappato.CampoInterno).GetValue(Riga, Nothing) Is Nothing Then
                                stamperModulo.AcroFields.SetField(CampoMappato.CampoModulo, Riga.GetType.GetProperty(CampoMappato.CampoInterno).GetValue(Riga, Nothing))
                            Else
                                stamperModulo.AcroFields.SetField(CampoMappato.CampoModulo, String.Empty)
                            End If
                        Next

                        'qui decido se salvare direttamente il file o passarlo alle post lavorazioni
                        If Not CFGManager.pathTestPDF = "" Then
                            ' With a test path the row is first saved unflattened to its own test
                            ' file. That file is then reread and flattened into memory for the
                            ' merged document.
                            stamperModulo.FormFlattening = False
                            stamperModulo.Close()
                            ReadStream = New MemoryStream()
                            Dim newReader As New PdfReader(pdfSalvataggioTest)
                            Dim newStamper As iTextSharp.text.pdf.PdfStamper = New iTextSharp.text.pdf.PdfStamper(newReader, ReadStream)
                            newStamper.FormFlattening = True
                            If ReadStream.Length > 0 Then
                                lstFilePDF.Add(ReadStream)
                                lstTipoFile.Add(TipoFile.Modulo)
                            End If

                            newStamper.Close()
                        Else
                            ' Without a test path the row is flattened straight into ReadStream,
                            ' which the merged document reads from later.
                            stamperModulo.FormFlattening = True
                            If ReadStream.Length > 0 Then
                                lstFilePDF.Add(ReadStream)
                                lstTipoFile.Add(TipoFile.Modulo)
                            End If
                            stamperModulo.Close()
                        End If

                        ReadStream.Close()
                        ReadStream = Nothing

                        'Funzione doppia per inserire gli allegati
                        If Not CStr(Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing)) = CodiceArticoloTMP Then
                            ' This part runs once per change of article code, tracked in
                            ' CodiceArticoloTMP. ArticoloSpeciale is True when there is no parent,
                            ' no article is found or Note3 is blank; otherwise it is the negation
                            ' of Speciale.
                            Dim ArticoloPadre As String = Nothing
                            ArticoloPadre = Riga.GetType.GetProperty(cArticoloPadre).GetValue(Riga, Nothing)
                            If ArticoloPadre Is Nothing OrElse ArticoloPadre = "" Then
                                ArticoloPadre = Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing)
                                ArticoloSpeciale = True
                            Else
                                Dim strCodice As String = Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing)
                                Dim objArticolo As Articolo = ArticoloManager.findArticoloByCodice(strCodice)
                                ' With no Note3 column configured (LblNote3 empty) the article has no Note3 text.
                                If Not objArticolo Is Nothing AndAlso cNote3 IsNot Nothing AndAlso Not CType(objArticolo.GetType.GetProperty(cNote3).GetValue(objArticolo, Nothing), String).Trim = "" Then
                                    ArticoloSpeciale = Not objArticolo.Speciale
                                Else
                                    ArticoloSpeciale = True
                                End If

                            End If

                            CodiceArticoloTMP = Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing)

                        End If

                        'cancello la memoria
                        stamperModulo = Nothing

                        rdrModulo = Nothing
                    End If
                    'fine ciclo righeProduzione
                Catch ex As Exception
                    ' The stamper is closed to release its output file before the error is
                    ' wrapped. The exception ends the whole line, not just this row.
                    If stamperModulo IsNot Nothing Then
                        stamperModulo.Close()
                        stamperModulo = Nothing
                    End If
                    Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione037, ex)
                End Try

            Next

            If lstFilePDF.Count > 0 Then
                Dim lstFileDaOttimizzare As New List(Of String)
                lstFileDaOttimizzare = creaPDF(lstFilePDF, lstTipoFile, nomeFile)

                If CFGManager.Debug Then
                    LogManager.GetLogger("StampaRighrProduzione").Debug("Inizio passaggio ottimizzazione PDF")
                End If

                If CFGManager.EseguiPostElaborazione Then
                    For Each fileDaElaborare As String In lstFileDaOttimizzare
                        ' CFGManager.PostElaborazione is a command line with <INPUT> and <OUTPUT>
                        ' placeholders, each replaced by a quoted path. For example, x.pdf is
                        ' written to x.pdf.gs.pdf. Shell waits with no timeout until the command
                        ' ends.
                        Shell(Replace(Replace(CFGManager.PostElaborazione, "<INPUT>", """" & fileDaElaborare & """"), "<OUTPUT>", """" & fileDaElaborare & ".gs.pdf""").ToString, AppWinStyle.NormalFocus, True, -1)
                        ' The original is deleted only when the optimized file exists. Otherwise
                        ' the unoptimized document stays in place and only a warning is logged.
                        If System.IO.File.Exists(fileDaElaborare & ".gs.pdf") Then
                            System.IO.File.Delete(fileDaElaborare)
                        Else
                            LogManager.GetLogger("PrintManager").Warn("Il documento di produzione da stampare non è passato sotto l'otimizzazione: " & fileDaElaborare)
                        End If
                        LogManager.GetLogger("PrintManager").Debug("Nome PDF da creare: " & fileDaElaborare)
                    Next
                Else
                    LogManager.GetLogger("PrintManager").Debug("Nome PDF da creare: " & nomeFile)
                End If
            Else
                LogManager.GetLogger("PrintManager").Warn("Il documento di produzione da stampare è vuoto: utente " & IDUtente.ToString & ", produzione " & IIf(IDProduzione Is Nothing, "-", IDProduzione) & ".")
            End If

        Catch ex As Exception
            LogManager.GetLogger("PrintManager.StampaRigheProduzione").Error("Errore in stampa produzione.", ex)
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Builds a one-page warning with the message centred in bold 18-point Courier, on A4 unless
    ''' dimPagina is given. It returns Nothing on any error, and callers add the page only when it
    ''' is present and not empty.
    ''' </summary>
    Private Function creaSegnalazione(ByVal messaggio As String, Optional ByVal dimPagina As iTextSharp.text.Rectangle = Nothing) As System.IO.MemoryStream
        Dim pagina As String = ""
        Dim ds As iTextSharp.text.Document = New iTextSharp.text.Document
        If dimPagina Is Nothing Then
            ds.SetPageSize(iTextSharp.text.PageSize.A4)
        Else
            ds.SetPageSize(dimPagina)
        End If
        Try
            ''Inserimento avviso con messaggio
            Dim NomeFileStampa As String = System.IO.Path.GetTempPath & "\avviso.pdf"
            If My.Computer.FileSystem.FileExists(NomeFileStampa) Then My.Computer.FileSystem.DeleteFile(NomeFileStampa)

            Dim MemoryPDF As New System.IO.MemoryStream
            Dim scrivi As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(ds, New System.IO.FileStream(NomeFileStampa, IO.FileMode.Create))
            Dim p1 As iTextSharp.text.Paragraph = New iTextSharp.text.Paragraph(messaggio, New iTextSharp.text.Font(iTextSharp.text.Font.COURIER, 18, iTextSharp.text.Font.BOLD))
            p1.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            p1.SpacingAfter = 15
            p1.SpacingBefore = 15
            ds.Open()
            ds.Add(p1)
            ds.Close()

            Dim buffer As Byte() = My.Computer.FileSystem.ReadAllBytes(NomeFileStampa)
            creaSegnalazione = New System.IO.MemoryStream(buffer)
            My.Computer.FileSystem.DeleteFile(NomeFileStampa)
        Catch ex As Exception
            LogManager.GetLogger("PrintManager").Error("Errore in creazione pagina avviso.", ex)
            creaSegnalazione = Nothing
        Finally
            ''se è aperto chiudo sempre ds
            If ds.IsOpen Then ds.Close()
        End Try
    End Function
    ''' <summary>
    ''' Importa le produzioni dalle strutture di stampa agli archivi consolidati del DB.
    ''' </summary>
    ''' <param name="IDUtente"></param>
    ''' <param name="IDProduzione"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function scriptSQL(Optional ByVal IDUtente As Integer = Nothing, Optional ByVal IDProduzione As String = Nothing) As Boolean Implements stickerManager.IPrintAction.scriptSQL
        Try
            If IDUtente = Nothing Then
                IDUtente = Me.IDUtente
            End If
            If IDProduzione Is Nothing Then
                IDProduzione = Me.IDProduzione
            End If

            Dim myConnectionSQL As New Microsoft.SqlServer.Management.Common.ServerConnection(New System.Data.SqlClient.SqlConnection(My.MySettings.Default.stickerDBConnectionString))
            Dim StrSQLAgg As String = ""
            ' The script is read from SQLscript\ExportSQL.sql under the application folder on
            ' every call and runs as one command text.
            StrSQLAgg = System.IO.File.ReadAllText(Application.StartupPath & "\SQLscript\ExportSQL.sql")

            ' SMO's ServerConnection splits the script on GO separators, which a plain SqlCommand
            ' does not.
            myConnectionSQL.ExecuteNonQuery(StrSQLAgg)

            Return True
        Catch ex As Exception
            LogManager.GetLogger("PrintManager.ScriptSQL").Error("Errore in esportazione produzione.", ex)
            lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione010 & ": " & ex.Message)
            Return False
        Finally
            ''lancio evento di fine stampa
            ' The script's own outcome is reported.
            If scriptSQL Then RaiseEvent stampaTerminata()
            ''lancio evento verifica finale
            If lstSegnalazioni.Count > 0 Then
                RaiseEvent segnalazioniPresenti(lstSegnalazioni)
            End If
        End Try
    End Function
    ''' <summary>
    ''' Inizializza un documento PDF e sostituisce quello precedente
    ''' </summary>
    ''' <param name="doc"></param>
    ''' <param name="writer"></param>
    ''' <param name="strFile"></param>
    ''' <param name="cb"></param>
    ''' <param name="intIDFile"></param>
    ''' <remarks></remarks>
    Private Function InizializzaNuovoDocumento(ByRef doc As iTextSharp.text.Document, ByRef writer As iTextSharp.text.pdf.PdfWriter, ByRef cb As iTextSharp.text.pdf.PdfContentByte, ByVal strFile As String, ByVal intIDFile As Integer) As String
        ' Errors while closing the previous writer are ignored so that a new document can still be
        ' opened.
        Try
            If Not writer Is Nothing Then
                writer.Close()
                writer = Nothing
            End If
        Catch ex As Exception

        End Try
        If Not doc Is Nothing Then
            If doc.IsOpen Then doc.Close()
            doc = Nothing
        End If
        doc = New iTextSharp.text.Document
        Dim NomeFIle As String
        If CFGManager.DividiFilePDF Then
            ' When splitting is on, a numbered suffix is appended to the full name. For example,
            ' index 3 gives name.pdf.03.pdf, and index 100 gives .100.
            NomeFIle = strFile & "." & intIDFile.ToString("00") & ".pdf"
        Else
            NomeFIle = strFile
        End If
        If CFGManager.Debug Then
            LogManager.GetLogger("PrintManager").Debug("File da creare: " & NomeFIle)
        End If
        writer = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New System.IO.FileStream(NomeFIle, System.IO.FileMode.Create))
        doc.Open()
        cb = writer.DirectContent()
        ' The file name is returned so the caller can pass each written file to the optimizer.
        Return NomeFIle
    End Function
    ''' <summary>
    ''' concatena le singole pagine pdf e genera un solo documento pdf da inviare in stampa
    ''' </summary>
    ''' <param name="lstFilePDF"></param>
    ''' <param name="filePDF"></param>
    ''' <param name="dimPagina">Indica le dimensioni del documento da generare. Se Nothing le pagine risultanti avranno le stesse dimensioni delle pagine orginali, cambiando in automatico formato portait/landspace.
    ''' Se diverso da Nothing allora le pagina risultanti avranno le dimensioni indicate nel parametro.</param>
    ''' <remarks></remarks>
    Private Function creaPDF(ByVal lstFilePDF As List(Of System.IO.MemoryStream), ByVal lstTipoFilePDF As List(Of TipoFile), ByVal filePDF As String, Optional ByVal dimPagina As iTextSharp.text.Rectangle = Nothing, Optional ByVal ruotaPagine As Boolean = True) As List(Of String)
        Dim lstFileDaOttimizzare As New List(Of String)
        Dim ds As iTextSharp.text.Document = Nothing
        Dim permitSet As Integer
        Dim cb As iTextSharp.text.pdf.PdfContentByte = Nothing
        Dim numeroAttuale As Integer = 0
        Dim writer As iTextSharp.text.pdf.PdfWriter = Nothing
        Dim numDocPDF As Integer = 0
        Dim numeroPagineDocumento As Integer = 0
        Try
            ' The first output file is opened before any page is read, so an empty list still
            ' produces an empty document.
            lstFileDaOttimizzare.Add(InizializzaNuovoDocumento(ds, writer, cb, filePDF, numDocPDF))
            Dim rdr2 As iTextSharp.text.pdf.PdfReader

            Dim ruota As Integer = 0
            Dim indicePDF As Integer
            Dim fileAttuale As System.IO.MemoryStream

            indicePDF = 0
            For Each fileAttuale In lstFilePDF
                ' The streams may already have been closed by their stamper. ToArray still returns
                ' the content of a closed MemoryStream.
                rdr2 = New iTextSharp.text.pdf.PdfReader(fileAttuale.ToArray)

                permitSet = 0
                numeroPagineDocumento = rdr2.NumberOfPages
                ' An attachment only ever contributes its first page, whatever its length.
                If lstTipoFilePDF(indicePDF) = TipoFile.Allegato Then numeroPagineDocumento = 1
                Do Until permitSet >= numeroPagineDocumento
                    ' NumeroMassimoPaginePerFile must be non-zero even when DividiFilePDF is off,
                    ' because And evaluates every operand and the Mod always runs. With a limit of
                    ' 50, pages 1 to 50 go to file .00 and page 51 opens file .01.
                    If numeroAttuale Mod CFGManager.NumeroMassimoPaginePerFile = 0 And numeroAttuale > 0 And CFGManager.DividiFilePDF Then
                        numDocPDF = numDocPDF + 1
                        lstFileDaOttimizzare.Add(InizializzaNuovoDocumento(ds, writer, cb, filePDF, numDocPDF))
                    End If


                    ' permitSet is incremented before use, so the page index starts at 1 as iText
                    ' expects and runs up to numeroPagineDocumento.
                    permitSet = permitSet + 1
                    numeroAttuale = numeroAttuale + 1


                    If CFGManager.Debug Then LogManager.GetLogger("PrintManager").Debug("Inserimento Pagina PDF numero " & numeroAttuale, Nothing)
                    Dim WidthPagina As Double = Math.Round(rdr2.GetPageSizeWithRotation(permitSet).Width, 2)
                    Dim HeightPagina As Double = Math.Round(rdr2.GetPageSizeWithRotation(permitSet).Height, 2)
                    Dim RotazionePagina As Double = rdr2.GetPageRotation(permitSet)
                    Dim FattoreScala As Double = 1
                    Dim FattoreScale2 As Double = 1
                    Dim SpostamentoX As Double = 0
                    Dim SpostamentoY As Double = 0
                    Dim ModuloVerticale As Boolean
                    ' ModuloVerticale is True when the page is wider than it is tall.
                    If WidthPagina > HeightPagina Then ModuloVerticale = True Else ModuloVerticale = False

                    ' gestione rotazione
                    ruota = CInt(-RotazionePagina)
                    Dim heightTmp As Double = HeightPagina
                    Dim widthTmp As Double = WidthPagina

                    ' Warning and attachment pages that are not wider than tall get a further 90
                    ' degrees, with width and height swapped, so they lie across the sheet.
                    ' Template pages keep their orientation.
                    If lstTipoFilePDF(indicePDF) <> TipoFile.Modulo Then
                        If Not ModuloVerticale Then
                            ruota = ruota + 90
                            heightTmp = WidthPagina
                            widthTmp = HeightPagina
                        End If
                    End If

                    Dim PageWidth As Double
                    Dim PageHeight As Double
                    ' Template pages keep their own size. Warnings and attachments are placed on
                    ' dimPagina or, without it, on the configured attachment sheet.
                    If Not lstTipoFilePDF(indicePDF) = TipoFile.Modulo Then
                        If Not dimPagina Is Nothing Then
                            PageWidth = dimPagina.Width
                            PageHeight = dimPagina.Height
                        Else
                            ' The configured sheet size is in millimetres and is converted to
                            ' points and truncated. For example, 210 mm gives 210 * 72 / 25.4 =
                            ' 595.27, which becomes 595.
                            PageWidth = Math.Truncate(CStr(stickerManager.Manager.CFGManager.allegatiPageWidth) * 72 / 25.4)
                            PageHeight = Math.Truncate(CStr(stickerManager.Manager.CFGManager.allegatiPageHeight) * 72 / 25.4)
                        End If
                    Else
                        PageWidth = WidthPagina
                        PageHeight = HeightPagina
                    End If

                    'imposto la dimensione del campo pdf e apro il nuovo documento
                    ds.SetPageSize(New iTextSharp.text.Rectangle(PageWidth, PageHeight))
                    ds.NewPage()

                    Dim importedPage As iTextSharp.text.pdf.PdfImportedPage = writer.GetImportedPage(rdr2, permitSet)

                    ' The page is centred unscaled only when it is strictly smaller than the sheet
                    ' on both sides. A page that matches the sheet width exactly goes through the
                    ' scaling branch with factor 1. For example, a 400x600 page on a 595x842 sheet
                    ' gets offsets of 97.5 and 121.
                    If PageWidth > widthTmp And PageHeight > heightTmp Then
                        ' caso 1) la pagina è piccola rispetto al foglio, allora non fa nulla
                        FattoreScale2 = 1
                        FattoreScala = 1
                        SpostamentoX = (PageWidth - widthTmp) / 2
                        SpostamentoY = (PageHeight - heightTmp) / 2

                    Else
                        ' The smaller of the two ratios is used so the whole page fits. For a
                        ' 700x800 page on a 595x842 sheet, 0.85 is below 1.05, so the scale is
                        ' 0.85. Both factors are always equal, so the scaling is uniform.
                        If PageWidth / widthTmp <= PageHeight / heightTmp Then
                            ' caso 2) la pagina è più grossa ma non toppo del foglio, allora gli faccio fare lo scale
                            FattoreScale2 = PageWidth / widthTmp
                            FattoreScala = PageWidth / widthTmp
                            SpostamentoX = (PageWidth - (widthTmp * FattoreScala)) / 2
                            SpostamentoY = (PageHeight - (heightTmp * FattoreScale2)) / 2
                        Else
                            ' caso 3) la pagina è grossa e fuoriesce dal foglio, allora faccio lo scal, e nello scale c'è l'effetto zoom che è quello che voglio
                            FattoreScale2 = PageHeight / heightTmp
                            FattoreScala = PageHeight / heightTmp
                            SpostamentoX = (PageWidth - (widthTmp * FattoreScala)) / 2
                            SpostamentoY = (PageHeight - (heightTmp * FattoreScale2)) / 2

                        End If
                    End If

                    'ruoto lo schema per essere verticale
                    If Not ruota = 0 Then
                        ' H is always the longer side of the source page and W the shorter,
                        ' whatever the page's orientation.
                        Dim H As Integer
                        Dim W As Integer
                        If HeightPagina > WidthPagina Then
                            H = CInt(HeightPagina)
                            W = CInt(WidthPagina)
                        Else
                            H = CInt(WidthPagina)
                            W = CInt(HeightPagina)
                        End If

                        ' Coming in, ruota lies between -270 and 90 and is a multiple of 90,
                        ' because the page rotation is negated and at most 90 is added. These
                        ' three cases therefore cover every non-zero value, and each one maps
                        ' ruota to its positive form. For example, a template page with /Rotate 90
                        ' arrives as -90 and leaves as 270.
                        Select Case ruota
                            Case 90, -270 'ruota a destra
                                ' The rotated page lands in negative coordinates, so it is shifted
                                ' back onto the sheet by the long side H or the short side W of
                                ' the source page, as scaled.
                                SpostamentoX = SpostamentoX + H * FattoreScala
                                ruota = 90
                            Case 180, -180 'ruota a destra
                                SpostamentoX = SpostamentoX + W * FattoreScala
                                SpostamentoY = SpostamentoY + H * FattoreScale2
                                ruota = 180
                            Case 270, -90 'ruota a sinistra
                                SpostamentoY = SpostamentoY + W * FattoreScale2
                                ruota = 270
                        End Select
                    End If
                    Dim radiant As Double = 2 * Math.PI * ruota / 360
                    ' CInt rounds the cosine and sine to exactly -1, 0 or 1, which is only right
                    ' because ruota is always 0, 90, 180 or 270 here. For 90 the matrix is (0, s,
                    ' -s, 0) with s the scale factor, so the page turns a quarter turn
                    ' counter-clockwise with no rounding drift.
                    cb.AddTemplate(importedPage, CInt(Math.Cos(radiant)) * FattoreScala, CInt(Math.Sin(radiant)) * FattoreScale2, -1 * CInt(Math.Sin(radiant)) * FattoreScala, CInt(Math.Cos(radiant)) * FattoreScale2, SpostamentoX, SpostamentoY)

                    importedPage.ClosePath()
                    System.Windows.Forms.Application.DoEvents()
                Loop


                rdr2.Close()
                rdr2 = Nothing
                indicePDF = indicePDF + 1
            Next

            ' Closing the document flushes the last output file.
            If Not ds Is Nothing Then
                If ds.IsOpen Then ds.Close()
                ds = Nothing
            End If


            Return lstFileDaOttimizzare

        Catch ex As Exception
            ' On failure the writer is closed to release the output file before the error is
            ' rethrown.
            Try
                If Not writer Is Nothing Then
                    writer.Close()
                    writer = Nothing
                End If
            Catch ex2 As Exception
            End Try

            If Not ds Is Nothing Then
                If ds.IsOpen Then ds.Close()
                ds = Nothing
            End If
            LogManager.GetLogger("PrintManager").Error("Errore in creaPDF.", ex)
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' effettua un report dei dati di produzione 
    ''' </summary>
    ''' <param name="strIDProduzione"></param>
    ''' <param name="idRiga"></param>
    ''' <param name="idDettaglio"></param>
    ''' <remarks></remarks>
    Public Function EsportaRiepilogativo(ByVal strIDProduzione As String, Optional ByVal idRiga As System.Nullable(Of Integer) = Nothing, Optional ByVal idDettaglio As System.Nullable(Of Integer) = Nothing) As Boolean Implements stickerManager.IPrintAction.EsportaRiepilogativo

    End Function
End Class
