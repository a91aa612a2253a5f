' Handles two imports into the sticker database and the production rows that go with them.
' Articles are imported by running two SQL scripts. Production rows are read from fixed-width text
' files, given a production ID for each year and week pair, passed to ProduzioneManager, and can
' be written back out as fixed-width text. The field layout comes from the production config: the
' key field is kept apart, and every other field, in config order, takes the next name in R001,
' R002 and so on. GetLstProdRiga, scriviRigaProduzione and settaNomeCampi all number fields this
' same way, so they must stay in step. DranetroNuovaRigaProduzioneImpl builds the serial-number
' detail rows for one production row.
Imports Janus.Data.QueryLanguage
Imports Microsoft.SqlServer.Management.Common
Imports System.IO
Imports Janus.Data
Imports Dotnet.Commons.Reflection
Imports stickerManager.Manager

Public Class DranetroImportManager
    Implements IImportazioneArticoli
    Implements IImportazioneProduzione

    ''' <summary>
    ''' The application logger is named after this class, while "LogUtente" is a separate named
    ''' logger; SalvaProduzione writes each deselected row to both.
    ''' </summary>
    Private Shared _loggerApplicazione As log4net.ILog = log4net.LogManager.GetLogger(GetType(DranetroImportManager))
    Private Shared _loggerUtente As log4net.ILog = log4net.LogManager.GetLogger("LogUtente")

    ''' <summary>
    ''' Built once in the constructor with the Dranetro article and new-row implementations; its
    ''' warnings are forwarded through segnalazioniPresenti.
    ''' </summary>
    Private _produzioneManager As ProduzioneManager
    ''' <summary>
    ''' Loaded once at construction and used by GetLstProdRiga and LstCampi, whereas
    ''' SalvaProduzione2File and settaNomeCampi reload the config file on every call.
    ''' </summary>
    Private _lstCampi As List(Of ProduzioneCfg.Campo)

    ''' <summary>
    ''' Contesto con il database
    ''' </summary>
    Private myDataContext As New ImportAnagraficaDataContext

    ''' <summary>
    ''' evento lanciato all'avvio del caricamento
    ''' </summary>
    Public Event CaricamentoAvviato() Implements IImportazioneProduzione.CaricamentoAvviato
    ''' <summary>
    ''' evento lanciato al termine del caricamento
    ''' </summary>
    Public Event CaricamentoTerminato() Implements IImportazioneProduzione.CaricamentoTerminato
    ''' <summary>
    ''' lista delle segnalazioni da passare al chiamante
    ''' </summary>
    Private lstSegnalazioni As New List(Of String)

    ''' <summary>
    ''' Raised with warnings forwarded from ProduzioneManager, or with the lines that GetLstProdRiga
    ''' skipped.
    ''' </summary>
    Public Event segnalazioniPresenti(ByVal strSegnalazione As List(Of String)) Implements IImportazioneProduzione.segnalazioniPresenti


    Public Sub New()
        ' The log4net path is relative, so it resolves against the process's current directory,
        ' unlike the production config path, which is built from Application.StartupPath.
        log4net.Config.XmlConfigurator.Configure(New FileInfo("configurationFiles/log4Net.config"))
        Dim produzioneConfig As New ProduzioneCfg
        ' The order of fields in this config decides the R numbering used by every method below.
        _lstCampi = produzioneConfig.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

        Dim appArticolo As IArticolo = Nothing
        Dim appNuovaRigaProduzione As INuovaRigaProduzione = Nothing
        appArticolo = New DranetroArticoloImpl
        appNuovaRigaProduzione = New DranetroNuovaRigaProduzioneImpl

        ' The new-row implementation is DranetroNuovaRigaProduzioneImpl, defined at the end of
        ' this file, which generates the detail rows for each production row.
        _produzioneManager = New ProduzioneManager(appArticolo, appNuovaRigaProduzione)
        AddHandler _produzioneManager.segnalazioniPresenti, AddressOf gestisciSegnalazioni
    End Sub

    ''' <summary>
    ''' Passes the manager's list through to this class's own event unchanged.
    ''' </summary>
    Private Sub gestisciSegnalazioni(ByVal lstSegnalazioni As List(Of String))
        RaiseEvent segnalazioniPresenti(lstSegnalazioni)
    End Sub
    Public Function importaArticoli() As Boolean Implements IImportazioneArticoli.importaArticoli
        Try
            Dim server As ServerConnection = _
                New ServerConnection(New System.Data.SqlClient.SqlConnection(My.Settings.stickerDBConnectionString))
            Dim script As String = ""

            ' If either script throws, CaricamentoTerminato is never raised, so listeners see only
            ' the start event.
            RaiseEvent CaricamentoAvviato()

            script = File.ReadAllText(Application.StartupPath & "\SQLscript\import.sql")
            server.ExecuteNonQuery(script)

            ' The attachments script runs only after import.sql has completed without an
            ' exception.
            script = File.ReadAllText(Application.StartupPath & "\SQLscript\importAllegati.sql")
            server.ExecuteNonQuery(script)

            RaiseEvent CaricamentoTerminato()

            Return True
        Catch ex As Exception
            frmMsgBox.MostraMessaggio("Classe: importaArticoli" & vbNewLine & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' The error is both shown to the user and rethrown wrapped, so the function returns
            ' True only when both scripts succeed.
            Throw New Exception("Classe: importaArticoli", ex)
        End Try

    End Function

    ''' <summary>
    ''' Legge le righe a larghezza fissa dei file indicati: la chiave va in ChiaveArticolo, gli altri
    ''' campi, nell'ordine della configurazione, in R001, R002 ... come in scriviRigaProduzione.
    ''' L'ID della produzione resta vuoto: lo assegna SalvaProduzione.
    ''' </summary>
    Public Function GetLstProdRiga(ByVal file() As String) As List(Of ProdRiga) Implements IProdInput.GetLstProdRiga
        Dim lstRighe As New List(Of ProdRiga)
        ' The key field is looked up once per call, from the same list whose order drives the R
        ' numbering.
        Dim chiave As ProduzioneCfg.Campo = _lstCampi.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
        Dim lstAvvisi As New List(Of String)
        For Each nomeFile As String In file
            Dim numeroRiga As Integer = 0
            For Each strTesto As String In System.IO.File.ReadAllLines(nomeFile)
                numeroRiga += 1
                ' Blank lines are skipped but still counted, so the line numbers in the warnings
                ' match the file.
                If strTesto.Trim <> "" Then
                    ' Una riga che finisce dentro un campo è segnalata e saltata: le altre si importano.
                    Try
                        Dim pr As New ProdRiga
                        ' Substring throws if the line ends before the key field does; the Catch
                        ' below then skips the whole line.
                        pr.ChiaveArticolo = strTesto.Substring(chiave.da, chiave.lunghezza).Trim
                        Dim id As Integer = 0
                        For Each camp As ProduzioneCfg.Campo In _lstCampi
                            If camp.nome <> chiave.nome Then
                                ' Only non-key fields advance the counter, so the key takes no R
                                ' number: with config [Anno, Chiave, Settimana], Anno goes to R001
                                ' and Settimana to R002.
                                id += 1
                                ' A field that starts at or beyond the end of the line is left
                                ' unset. A field that starts inside the line but runs past its end
                                ' still throws: on a 50-character line, a field with da 48 and
                                ' lunghezza 5 needs 53 characters, so the line is skipped.
                                If strTesto.Length > camp.da Then
                                    ' The property is set by name, and PadLeft builds R001 to R999
                                    ' from the counter.
                                    ObjectUtils.SetProperty(pr, "R" & CStr(id).PadLeft(3, "0"c), strTesto.Substring(camp.da, camp.lunghezza).Trim)
                                End If
                            End If
                        Next
                        pr.UserIns = My.User.Name
                        pr.DataIns = Now
                        lstRighe.Add(pr)
                    Catch ex As Exception
                        lstAvvisi.Add(String.Format("{0}, riga {1} non importata: {2}", System.IO.Path.GetFileName(nomeFile), numeroRiga, ex.Message))
                    End Try
                End If
            Next
        Next
        ' Warnings are raised once, after all the files are read, and only if at least one line
        ' was skipped.
        If lstAvvisi.Count > 0 Then RaiseEvent segnalazioniPresenti(lstAvvisi)
        Return lstRighe
    End Function

    ''' <summary>
    ''' Builds one output line by joining the fields in config order, each padded to
    ''' lunghezzaScrivi. PadRight never truncates, so a longer value pushes every later column to
    ''' the right.
    ''' </summary>
    Private Shared Function scriviRigaProduzione(ByVal chiave As ProduzioneCfg.Campo, ByVal lstCampiGenerici As List(Of stickerManager.ProduzioneCfg.Campo), ByVal pr As stickerManager.ProdRiga) As String
        Dim riga As String = ""
        Dim prType As Type = pr.GetType
        'analizzo tutti i campi contenuti nella configurazione
        Dim chiaveRigaGenerica As String = ""
        Dim chiaveRigaCorrente As Integer = 0
        For Each campoGenerico As ProduzioneCfg.Campo In lstCampiGenerici
            If campoGenerico.nome <> chiave.nome Then
                chiaveRigaCorrente += 1
                chiaveRigaGenerica = "R" & chiaveRigaCorrente.ToString.PadLeft(3, "0")
                ' Convert.ToString turns an unset property into an empty string, so missing R
                ' fields come out as blank columns.
                riga = String.Format("{0}{1}", riga, Convert.ToString(ObjectUtils.GetProperty(pr, chiaveRigaGenerica)).PadRight(campoGenerico.lunghezzaScrivi))
            Else
                ' The key is read from the property named by the key field's configured nome, not
                ' from ChiaveArticolo.
                riga = String.Format("{0}{1}", riga, CStr(ObjectUtils.GetProperty(pr, chiave.nome)).ToString.PadRight(campoGenerico.lunghezzaScrivi))
            End If
        Next
        Return riga
    End Function

    ''' <summary>
    ''' Dato l'anno e la settimana restituisce l'id della produzione
    ''' </summary>
    ''' <param name="Riga"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetProduzionePerImportazione(ByRef Riga As ProdRiga, _
                                                  ByVal appProprietaAnno As String, ByVal appProprietaSettimana As String, _
                                                  ByVal lstElencoProduzioni As List(Of ElencoProduzioni)) As Integer

        Dim IdProd As Integer
        ' Year and week are read by reflection from the property names passed in, the same lookup
        ' SalvaProduzione performs inline.
        IdProd = RitornaProduzione(Riga.GetType.GetProperty(appProprietaAnno).GetValue(Riga, Nothing), Riga.GetType.GetProperty(appProprietaSettimana).GetValue(Riga, Nothing), lstElencoProduzioni)
        Return IdProd
    End Function

    Public Function SalvaProduzione(ByVal prodRigaSelected As List(Of ProdRiga), ByVal prodRigaDeSelected As List(Of ProdRiga)) As Boolean Implements stickerManager.IImportazioneProduzione.SalvaProduzione
        Dim lstElencoProduzioni As New List(Of ElencoProduzioni)

        ' Deselected rows are only logged; nothing is written to the database for them.
        If prodRigaDeSelected IsNot Nothing Then
            For Each riga As ProdRiga In prodRigaDeSelected
                _loggerApplicazione.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", riga.ChiaveArticolo, riga.IDProduzione))
                _loggerUtente.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", riga.ChiaveArticolo, riga.IDProduzione))
            Next
        End If

        ' With an empty selection the manager is not called, and the function still returns True.
        If prodRigaSelected.Count > 0 Then
            'Calcolo ID Produzione
            Dim moduliPDFDataContext As New ModuliPDFDataContext
            Dim appProprietaAnno As String = ""
            Dim appProprietaSettimana As String = ""
            'leggo la traduzione per anno e settimana
            Dim appAnno As String = moduliPDFDataContext.getCampoTraduzione("ProdRiga", CFGManager.lblAnno, CFGManager.LinguaBase, appProprietaAnno)
            appAnno = moduliPDFDataContext.getCampoTraduzione("ProdRiga", CFGManager.lblSettimana, CFGManager.LinguaBase, appProprietaSettimana)


            'Se non è valorizzata la Produzione
            If prodRigaSelected(0).IDProduzione Is Nothing Then
                For Each riga As ProdRiga In prodRigaSelected
                    ' Rows sharing a year and week share one ID. For rows (Y,10), (Y,10), (Y,11),
                    ' the first two get the same value and the third gets a second value from
                    ' getContatore. The cache is local, so sharing holds only within this call.
                    riga.IDProduzione = RitornaProduzione(riga.GetType.GetProperty(appProprietaAnno).GetValue(riga, Nothing), riga.GetType.GetProperty(appProprietaSettimana).GetValue(riga, Nothing), lstElencoProduzioni)
                Next
            End If
            Try
                ' Any exception from the import is shown, logged and turned into a False result.
                _produzioneManager.import(prodRigaSelected.ToArray)
            Catch ex As Exception
                frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                _loggerApplicazione.Error("Errore salva righe produzione", ex)
                Return False
            End Try
        End If

        Return True
    End Function


    ''' <summary>
    ''' Ritorna l'ID della produzione in funzione dell'anno e della settimana specificati
    ''' </summary>
    ''' <param name="strAnno"></param>
    ''' <param name="strSettimana"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function RitornaProduzione(ByVal strAnno As String, ByVal strSettimana As String, ByRef lstProduzioni As List(Of ElencoProduzioni)) As Integer
        ' -1 marks "not found". Each ElencoProduzioni returns its ID only for its own pair, and
        ' once a match is found later entries are no longer asked.
        Dim IntToReturn As Integer = -1
        For Each ep As ElencoProduzioni In lstProduzioni
            If IntToReturn = -1 Then
                IntToReturn = ep.Uguale(strAnno, strSettimana)
            End If
        Next
        If IntToReturn = -1 Then
            ' A new counter value is drawn only for a pair not yet seen in this list, and it is
            ' cached so later rows with the same pair reuse it.
            IntToReturn = myDataContext.getContatore("Produzione")
            lstProduzioni.Add(New ElencoProduzioni(strAnno, strSettimana, IntToReturn))
        End If
        Return IntToReturn
    End Function
    ''' <summary>
    ''' Oggetto utilizzato per capire se il numero della produzione è stato già utilizzato per un ciclo intero
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ElencoProduzioni

        ''' <summary>
        ''' One cached year, week and production ID triple, compared with VB string equality, which
        ''' treats Nothing and "" as equal.
        ''' </summary>
        Dim mAnno As String
        Dim mSettimana As String
        Dim mIdProduzione As Integer
        Public Sub New(ByVal strAnno As String, ByVal strSettimana As String, ByVal intIDProduzione As Integer)
            mAnno = strAnno
            mSettimana = strSettimana
            mIdProduzione = intIDProduzione
        End Sub
        ''' <summary>
        ''' Returns the stored ID when both year and week match, otherwise -1.
        ''' </summary>
        Public Function Uguale(ByVal strAnno As String, ByVal strSettimana As String) As Integer
            If strAnno = mAnno And strSettimana = mSettimana Then
                Return mIdProduzione
            End If
            Return -1
        End Function

    End Class


    Public Function SalvaProduzione2File(ByVal prodRigaSelected As System.Collections.Generic.List(Of stickerManager.ProdRiga), ByVal fileName As String) As Boolean Implements stickerManager.IImportazioneProduzione.SalvaProduzione2File
        If prodRigaSelected.Count > 0 Then
            ' The writer is opened before the config is checked, so the file is created or
            ' overwritten even when the function then returns False. The Finally block closes it
            ' on every path.
            Dim sw As New StreamWriter(fileName)
            Try
                'leggo la configurazione della produzione
                Dim produzioneConfig As New ProduzioneCfg
                ' The config is reread from disk here, so it can differ from the _lstCampi loaded
                ' at construction.
                Dim lstCampiGenerici As List(Of ProduzioneCfg.Campo) = produzioneConfig.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)
                Dim chiaveArticolo As stickerManager.ProduzioneCfg.Campo
                'verifico che sia presente il campo chiave articolo (necessario per l'importazione)
                If lstCampiGenerici.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
                    chiaveArticolo = lstCampiGenerici.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
                Else
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                    Return False
                End If
                'scorro tutte le righe selezionate
                For Each rigaProduzione As ProdRiga In prodRigaSelected
                    ' Writes one fixed-width line per selected row, in list order.
                    sw.WriteLine(scriviRigaProduzione(chiaveArticolo, lstCampiGenerici, rigaProduzione))
                Next
            Finally
                sw.Close()
            End Try
        End If
        Return True
    End Function

    Public ReadOnly Property LstCampi() As System.Collections.Generic.List(Of ProduzioneCfg.Campo) Implements IImportazioneProduzione.LstCampi
        Get
            ' Returns the same list instance the class uses, so changes made by a caller affect
            ' GetLstProdRiga.
            Return _lstCampi
        End Get
    End Property
    ''' <summary>
    ''' Salvo nelle tabelle delle traduzioni il riferimento ai campi presenti infondo alle righe di produzione 
    ''' </summary>
    ''' <remarks></remarks>
    Public Function settaNomeCampi() As Boolean Implements IImportazioneProduzione.settaNomeCampi
        'Carico le righe di produzione
        Dim produzioneConfig As New ProduzioneCfg
        Dim lstCampiGenerici As List(Of ProduzioneCfg.Campo) = produzioneConfig.caricaParametri(Application.StartupPath & _
                                                                                                "\" & _
                                                                                                My.Settings.ProduzioneConfig)
        Dim chiaveArticolo As stickerManager.ProduzioneCfg.Campo
        'verifico che sia presente il campo chiave articolo (necessario per l'importazione)
        If lstCampiGenerici.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
            chiaveArticolo = lstCampiGenerici.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
        Else
            frmMsgBox.MostraMessaggio("Nella configurazione delle righe di produzione xml non è presente il campo ""Chiave Articolo"" necessario per proseguire.", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' Nothing returned from a Boolean function yields False.
            Return Nothing
        End If


        Try
            'Carico le traduzioni esistenti e le cancello
            Dim stickerDB As New stickerDBDataContext
            Dim cancella As IEnumerable(Of TraduzioneCampo) = From ent In stickerDB.TraduzioneCampo Where ent.Tabella = "ProdRiga" And ent.Lingua = Manager.CFGManager.LinguaBase
            ' The old translations are deleted and submitted on their own, so if the inserts below
            ' fail, the old rows are already gone.
            stickerDB.TraduzioneCampo.DeleteAllOnSubmit(cancella)
            stickerDB.SubmitChanges()

            'Salvo il campo chiave articolo
            Dim appTant As New TraduzioneCampo

            appTant.Campo = "ChiaveArticolo"
            appTant.Tabella = "ProdRiga"
            appTant.Lingua = Manager.CFGManager.LinguaBase
            appTant.Traduzione = chiaveArticolo.nome

            stickerDB.TraduzioneCampo.InsertOnSubmit(appTant)

            'Per ogni riga di produzione
            Dim intRigaAttuale As Integer = 0
            Dim strKey As String
            For Each campo As ProduzioneCfg.Campo In lstCampiGenerici
                If campo.nome <> chiaveArticolo.nome Then
                    ' Numbering skips the key field exactly as GetLstProdRiga does, so each R
                    ' number maps to the field that was stored in it.
                    intRigaAttuale += 1
                    strKey = "R" & intRigaAttuale.ToString.PadLeft(3, "0")

                    appTant = New TraduzioneCampo
                    appTant.Campo = strKey
                    appTant.Tabella = "ProdRiga"
                    appTant.Lingua = Manager.CFGManager.LinguaBase
                    appTant.Traduzione = campo.nome

                    stickerDB.TraduzioneCampo.InsertOnSubmit(appTant)
                End If
            Next
            stickerDB.SubmitChanges()

        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            ' Exit Function leaves the default result, False, after the error is shown.
            Exit Function
        End Try
        frmMsgBox.MostraMessaggio("Correttamente importate le traduzioni", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        Return True
    End Function
End Class

''' <summary>
''' Generates the detail rows for one production row. ProduzioneManager receives it from
''' DranetroImportManager's constructor.
''' </summary>
Public Class DranetroNuovaRigaProduzioneImpl
    Implements INuovaRigaProduzione

    Private dataContext As New stickerDBDataContext
    Public Function GetRaggruppamentoCampo() As ProduzioneManager.TipoRaggruppamentoDettaglio Implements INuovaRigaProduzione.GetRaggruppamentoCampo
        ' Always groups details by line.
        Return ProduzioneManager.TipoRaggruppamentoDettaglio.Linea
    End Function

    Public Function execute(ByVal riga As ProdRiga, ByVal CodiceStabilimento As String) As System.Collections.Generic.List(Of ProdDettaglio) Implements INuovaRigaProduzione.execute
        Try
            ' Left-pads the trimmed code to two characters, so "5" becomes "05"; codes of two or
            ' more characters pass through trimmed.
            If CodiceStabilimento.Trim.Length < 2 Then
                CodiceStabilimento = New String("0"c, 2 - CodiceStabilimento.Trim().Length) & CodiceStabilimento.Trim()
            End If

            If Not riga Is Nothing Then
                Dim lstDettagli As New List(Of ProdDettaglio)
                'Azione per generare le matricole
                If IsNumeric(riga.R007) Then
                    ' getMatricola supplies the first serial number for the article, R003, R002
                    ' and the count; each detail then takes the next consecutive serial.
                    Dim matricolaIniziale As Integer = dataContext.getMatricola(riga.ChiaveArticolo, CInt(riga.R003), riga.R002, CInt(riga.R007))
                    For i As Integer = 0 To CInt(riga.R007) - 1
                        Dim dettaglio As New ProdDettaglio
                        dettaglio.UserIns = My.User.Name
                        dettaglio.DataIns = Now
                        ' Details link to riga.ID, so the row must already have its ID when
                        ' execute is called.
                        dettaglio.IDProduzioneRiga = riga.ID
                        dettaglio.D002 = matricolaIniziale + i
                        dettaglio.D003 = ""
                        ' With R002 "23", R003 "7" and serial 15, this builds "3" + "07" + "2" +
                        ' "0015" = "30720015": the last digit of R002, two digits of R003, the
                        ' tens digit of R002, then a four-digit serial.
                        dettaglio.D004 = Right("00" & riga.R002, 1) & _
                        Right("00" & riga.R003, 2) & _
                        Left(Right("00" & riga.R002, 2), 1) & _
                        Format(matricolaIniziale + i, "0000")
                        dettaglio.D005 = ""
                        dettaglio.D006 = ""
                        ' D007 is the 1-based position of this detail and D008 the total count.
                        dettaglio.D007 = i + 1
                        dettaglio.D008 = CInt(riga.R007)
                        dettaglio.D009 = ""
                        dettaglio.D010 = "0"
                        dettaglio.D011 = "0"
                        lstDettagli.Add(dettaglio)
                    Next
                End If
                Return lstDettagli
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' Errors are shown and Nothing is returned, the same result as for a missing row, so
            ' the caller cannot tell the two apart.
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try
    End Function
End Class
