' Imports production rows from text files into ProdRiga objects, groups them into productions by
' year and week, and hands them to ProduzioneManager for import; it can also write rows back as
' fixed-width text and rebuild the field-name translations. The field layout comes from a
' ProduzioneCfg file loaded in the constructor. Every field except the article key maps to a
' property named R001, R002 and so on, in configuration order. Reading, writing and settaNomeCampi
' each recompute this numbering, so all three must walk the same list. SalvaProduzione finds the
' year and week properties through the translation rows that settaNomeCampi writes. Warnings from
' parsing and from the manager reach callers through segnalazioniPresenti.
Imports log4net
Imports stickerManager.Manager

Public Class TorlanoImportManager
    Implements IImportazioneArticoli
    Implements IImportazioneProduzione

    ''' <summary>
    ''' The application logger is keyed by this type, while _loggerUtente uses the named "LogUtente"
    ''' logger; SalvaProduzione writes each deselected row to both.
    ''' </summary>
    Private Shared _loggerApplicazione As ILog = LogManager.GetLogger(GetType(TorlanoImportManager))
    Private Shared _loggerUtente As ILog = LogManager.GetLogger("LogUtente")

    Private Const STR_DELIMITATORE As String = ";"

    Private _produzioneManager As ProduzioneManager
    ''' <summary>
    ''' Field configuration loaded once in the constructor and exposed through LstCampi;
    ''' GetLstProdRiga parses with it.
    ''' </summary>
    Private _lstCampi As List(Of ProduzioneCfg.Campo)

    ''' <summary>
    ''' Supplies the "Produzione" counter that RitornaProduzione draws new production IDs from.
    ''' </summary>
    Private myDataContext As New ImportAnagraficaDataContext

    Public Event CaricamentoAvviato() Implements stickerManager.IImportazioneProduzione.CaricamentoAvviato
    Public Event CaricamentoTerminato() Implements stickerManager.IImportazioneProduzione.CaricamentoTerminato

    Public Function importaArticoli() As Boolean Implements stickerManager.IImportazioneArticoli.importaArticoli
        Try
            ' The exception thrown here is caught just below, shown in a message box, and then
            ' rethrown wrapped, so every call ends in an exception.
            Throw New Exception("Errore: funzione per aggiornamento anagrafica articoli non implementata")
        Catch ex As Exception
            frmMsgBox.MostraMessaggio("Classe: importaArticoli" & vbNewLine & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Throw New Exception("Classe: importaArticoli", ex)
        End Try
    End Function

    ''' <summary>
    ''' Fills pr from one text line: the article key is cut from fixed positions of the whole line,
    ''' and each other field is read by position or by ';' token. The matching property is Rnnn,
    ''' where nnn counts only non-key fields; for example, fields [Anno, Chiave, Settimana] with key
    ''' Chiave give Anno→R001 and Settimana→R002.
    ''' </summary>
    Private Shared Sub leggiRigaProduzione(ByVal chiave As ProduzioneCfg.Campo, ByVal lstCampiGenerici As List(Of ProduzioneCfg.Campo), ByRef IDProduzione As Integer, ByVal strTesto As String, ByVal dtaDataImportazione As Date, ByVal pr As ProdRiga)
        Dim strValori As List(Of String) = Split(strTesto, STR_DELIMITATORE).ToList
        pr.IDProduzione = IDProduzione
        pr.ChiaveArticolo = strTesto.Substring(chiave.da, chiave.lunghezza).Trim
        Dim proprieta As Type = pr.GetType
        Dim strAppNomeProprieta As String = ""
        Dim intAppProgressivoProprieta As Integer = 0
        For Each c As ProduzioneCfg.Campo In lstCampiGenerici
            If c.nome <> chiave.nome Then
                intAppProgressivoProprieta += 1
                strAppNomeProprieta = "R" & CStr(intAppProgressivoProprieta).PadLeft(3, "0"c)

                ' With no index the field is cut from the raw line at da/lunghezza. A line no
                ' longer than da leaves the property unset, while one that reaches da but is
                ' shorter than da+lunghezza makes Substring throw.
                If c.indice Is Nothing Then
                    'La riga viene presa a valore fisso
                    If strTesto.Length > c.da Then
                        proprieta.GetProperty(strAppNomeProprieta).SetValue(pr, strTesto.Substring(c.da, c.lunghezza).Trim(), Nothing)
                    End If
                Else
                    'La riga viene scomposta in una lista di valori 
                    If strTesto.Length > c.da AndAlso c.da > -1 AndAlso c.lunghezza > 0 Then
                        ' With an index the field is taken from that ';' token, optionally
                        ' narrowed to da/lunghezza; for line "AB12;X;7" and indice 2 the value is
                        ' "7".
                        proprieta.GetProperty(strAppNomeProprieta).SetValue(pr, strValori(c.indice).Substring(c.da, c.lunghezza).Trim(), Nothing)
                    Else
                        ' When da is negative or lunghezza is zero, the whole trimmed token is
                        ' used.
                        proprieta.GetProperty(strAppNomeProprieta).SetValue(pr, strValori(c.indice).Trim(), Nothing)
                    End If
                End If
            End If
        Next

        pr.UserIns = My.User.Name
        pr.DataIns = dtaDataImportazione
    End Sub

    ''' <summary>
    ''' Legge le righe di produzione dai file indicati, una riga di testo per riga di produzione.
    ''' L'ID della produzione resta vuoto: lo assegna SalvaProduzione.
    ''' </summary>
    Public Function GetLstProdRiga(ByVal file() As String) As List(Of ProdRiga) Implements IProdInput.GetLstProdRiga
        Dim lstRighe As New List(Of ProdRiga)
        ' The key field is passed to leggiRigaProduzione so it is stored in ChiaveArticolo and
        ' skipped in the Rnnn numbering.
        Dim chiave As ProduzioneCfg.Campo = _lstCampi.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
        Dim lstAvvisi As New List(Of String)
        For Each nomeFile As String In file
            Dim numeroRiga As Integer = 0
            For Each strTesto As String In System.IO.File.ReadAllLines(nomeFile)
                ' The counter advances before the blank check, so the reported line numbers match
                ' the file even when there are empty lines.
                numeroRiga += 1
                If strTesto.Trim <> "" Then
                    ' Una riga che non si legge (più corta di un campo, token mancanti) è segnalata e
                    ' saltata: le altre righe si importano.
                    Try
                        Dim pr As New ProdRiga
                        ' A missing Rnnn property makes GetProperty return Nothing, so SetValue
                        ' throws, and the row is reported instead of imported.
                        leggiRigaProduzione(chiave, _lstCampi, 0, strTesto, Now, pr)
                        ' Clearing the ID marks the row for SalvaProduzione, which then assigns
                        ' IDs by year and week.
                        pr.IDProduzione = Nothing
                        lstRighe.Add(pr)
                    Catch ex As Exception
                        lstAvvisi.Add(String.Format("{0}, riga {1} non importata: {2}", System.IO.Path.GetFileName(nomeFile), numeroRiga, ex.Message))
                    End Try
                End If
            Next
        Next
        ' All parse warnings from all files are raised together in one event, after reading
        ' finishes.
        If lstAvvisi.Count > 0 Then RaiseEvent segnalazioniPresenti(lstAvvisi)
        Return lstRighe
    End Function

    ''' <summary>
    ''' Builds a fixed-width line with every configured field padded to lunghezzaScrivi in
    ''' configuration order, the key at its own position. PadRight never truncates, so "ABC" with
    ''' width 5 becomes "ABC  ", and a longer value widens the line.
    ''' </summary>
    Private Shared Function scriviRigaProduzione(ByVal chiave As ProduzioneCfg.Campo, ByVal lstCampiGenerici As List(Of ProduzioneCfg.Campo), ByVal pr As ProdRiga) As String
        Dim strRiga As String = ""
        Dim proprieta As Type = pr.GetType
        Dim strAppNomeProprieta As String = ""
        Dim intAppProgressivoProprieta As Integer = 0
        For Each c As ProduzioneCfg.Campo In lstCampiGenerici
            If c.nome <> chiave.nome Then
                intAppProgressivoProprieta += 1
                strAppNomeProprieta = "R" & CStr(intAppProgressivoProprieta).PadLeft(3, "0"c)

                strRiga = String.Format("{0}{1}", strRiga, Convert.ToString(Dotnet.Commons.Reflection.ObjectUtils.GetProperty(pr, strAppNomeProprieta)).PadRight(CInt(c.lunghezzaScrivi)))
            Else
                strRiga = String.Format("{0}{1}", strRiga, Convert.ToString(pr.ChiaveArticolo).PadRight(CInt(c.lunghezzaScrivi)))
            End If
        Next
        Return strRiga
    End Function

    ''' <summary>
    ''' Reads the year and week values through the property names given and returns the matching or
    ''' new production ID, as the loop in SalvaProduzione does inline.
    ''' </summary>
    Private Function GetProduzionePerImportazione(ByRef Riga As ProdRiga, ByVal appProprietaAnno As String, ByVal appProprietaSettimana As String, ByVal lstElencoProduzioni As List(Of ElencoProduzioni)) As Integer
        Return RitornaProduzione(CStr(Riga.GetType().GetProperty(appProprietaAnno).GetValue(Riga, Nothing)), CStr(Riga.GetType().GetProperty(appProprietaSettimana).GetValue(Riga, Nothing)), lstElencoProduzioni)
    End Function

    Public Function SalvaProduzione(ByVal prodRigaSelected As List(Of ProdRiga), ByVal prodRigaDeSelected As List(Of ProdRiga)) As Boolean Implements IImportazioneProduzione.SalvaProduzione
        ' The cache is local, so rows are grouped into one production only within a single call.
        Dim lstElencoProduzioni As New List(Of ElencoProduzioni)
        If Not prodRigaDeSelected Is Nothing Then
            For Each pr As ProdRiga In prodRigaDeSelected
                _loggerApplicazione.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", pr.ChiaveArticolo, pr.IDProduzione))
                _loggerUtente.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", pr.ChiaveArticolo, pr.IDProduzione))
            Next
        End If
        If prodRigaSelected.Count > 0 Then
            Dim mPDFDataContext As New ModuliPDFDataContext
            Dim strNomeProprieta As String = ""
            Dim strNomeProprietaSettimana As String = ""
            ' The year and week property names for ProdRiga in the base language come through
            ' getCampoTraduzione, which reads the translation rows settaNomeCampi writes.
            Dim strChiave As String = CStr(mPDFDataContext.getCampoTraduzione("ProdRiga", CFGManager.lblAnno, CFGManager.LinguaBase, strNomeProprieta))
            strChiave = CStr(mPDFDataContext.getCampoTraduzione("ProdRiga", CFGManager.lblSettimana, CFGManager.LinguaBase, strNomeProprietaSettimana))

            ' Only the first row is checked: GetLstProdRiga clears the ID on every row it returns,
            ' so either all rows need IDs or none do.
            If prodRigaSelected(0).IDProduzione Is Nothing Then
                For Each r As ProdRiga In prodRigaSelected
                    'Ricava idProduzione
                    r.IDProduzione = RitornaProduzione(CStr(r.GetType.GetProperty(strNomeProprieta).GetValue(r, Nothing)), CStr(r.GetType.GetProperty(strNomeProprietaSettimana).GetValue(r, Nothing)), lstElencoProduzioni)
                Next
            End If

            Try
                ' Any failure in the manager's import is shown to the user and logged, and the
                ' method returns False instead of throwing.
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
    ''' Cache entry linking one year and week pair to the production ID already assigned to it.
    ''' </summary>
    Public Class ElencoProduzioni
        Private mAnno As String
        Private mSettimana As String
        Private mIdProduzione As Integer

        Public Sub New(ByVal strAnno As String, ByVal strSettimana As String, ByVal intIDProduzione As Integer)
            mAnno = strAnno
            mSettimana = strSettimana
            mIdProduzione = intIDProduzione
        End Sub
        ''' <summary>
        ''' Returns the stored ID on an exact string match of both values, otherwise -1.
        ''' </summary>
        Public Function Uguale(ByVal strAnno As String, ByVal strSettimana As String) As Integer
            If strAnno = mAnno AndAlso strSettimana = mSettimana Then
                Return mIdProduzione
            End If
            Return -1
        End Function
    End Class
    ''' <summary>
    ''' Returns the ID of the first cached entry for this year and week, or takes a new counter
    ''' value and caches it. For example, two rows with week "10" share one ID, and a row with week
    ''' "11" draws the next counter value.
    ''' </summary>
    Private Function RitornaProduzione(ByVal strAnno As String, ByVal strSettimana As String, ByRef lstProduzioni As List(Of ElencoProduzioni)) As Integer
        Dim intProduzione As Integer = -1
        For Each el As ElencoProduzioni In lstProduzioni
            If intProduzione = -1 Then
                intProduzione = el.Uguale(strAnno, strSettimana)
            End If
        Next
        If intProduzione = -1 Then
            'Aggiorna contatore
            intProduzione = myDataContext.getContatore("Produzione")
            'Aggiunge nuovo elemento
            lstProduzioni.Add(New ElencoProduzioni(strAnno, strSettimana, intProduzione))
        End If
        Return intProduzione
    End Function

    Public Function SalvaProduzione2File(ByVal prodRigaSelected As List(Of ProdRiga), ByVal fileName As String) As Boolean Implements stickerManager.IImportazioneProduzione.SalvaProduzione2File
        ' With an empty list no file is created, and the method still returns True.
        If prodRigaSelected.Count > 0 Then
            Dim fr As System.IO.StreamWriter
            ' The writer is opened before the Try, so the Finally always closes it, including on
            ' the early Return False, which leaves an empty file.
            fr = New System.IO.StreamWriter(fileName)
            Try
                'Carico la configurazione
                Dim prodCfg As New ProduzioneCfg
                ' The configuration is reloaded from disk here rather than taken from _lstCampi.
                Dim lstCampiCfg As List(Of ProduzioneCfg.Campo) = prodCfg.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)
                Dim chiave As ProduzioneCfg.Campo
                If Not lstCampiCfg.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                    Return False
                Else
                    chiave = lstCampiCfg.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
                End If

                For Each lr As ProdRiga In prodRigaSelected
                    fr.WriteLine(scriviRigaProduzione(chiave, lstCampiCfg, lr))
                Next

            Finally
                fr.Close()
            End Try
        End If

        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the translation rows that link ProdRiga property names to configured field names.
    ''' An early Exit Function returns the Boolean default False.
    ''' </summary>
    Public Function settaNomeCampi() As Boolean Implements IImportazioneProduzione.settaNomeCampi

        Dim strIDCampo As String

        Dim lp As New ProduzioneCfg
        Dim lstCampiCfg As List(Of ProduzioneCfg.Campo) = lp.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)
        Dim chiave As ProduzioneCfg.Campo
        'Verifico che la confugurazione abbia la chiave articolo
        If lstCampiCfg.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
            chiave = lstCampiCfg.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
        Else
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Function
        End If

        Dim progressivoNomecampo As Integer
        'Riversa la lista dei campi nella tabella TraduzioneCampo'
        Try
            Dim db As New stickerDBDataContext

            Dim tblTraduzioneCampo = (From ent As TraduzioneCampo In db.TraduzioneCampo
                                          Where ent.Tabella = "ProdRiga" And _
                                          ent.Lingua = Manager.CFGManager.LinguaBase)

            'Elimina la relativa riga
            db.TraduzioneCampo.DeleteAllOnSubmit(tblTraduzioneCampo)
            ' The delete is committed on its own, before any insert is submitted.
            db.SubmitChanges()

            '-- Inserisce campo chiave --'
            Dim cq As New TraduzioneCampo
            cq.Campo = "ChiaveArticolo"
            cq.Tabella = "ProdRiga"
            cq.Lingua = Manager.CFGManager.LinguaBase
            cq.Traduzione = chiave.nome
            db.TraduzioneCampo.InsertOnSubmit(cq)

            '-- Inserisce gli altri campi --'
            progressivoNomecampo = 0
            For Each c As ProduzioneCfg.Campo In lstCampiCfg
                If c.nome <> chiave.nome Then
                    progressivoNomecampo += 1
                    ' Uses the same Rnnn numbering as leggiRigaProduzione, so the translations
                    ' point at the properties the parser fills.
                    strIDCampo = "R" & CStr(progressivoNomecampo).PadLeft(3, "0"c)

                    Dim cc As New TraduzioneCampo
                    cc.Campo = strIDCampo
                    cc.Tabella = "ProdRiga"
                    cc.Lingua = Manager.CFGManager.LinguaBase
                    cc.Traduzione = c.nome
                    db.TraduzioneCampo.InsertOnSubmit(cc)
                End If
            Next

            db.SubmitChanges()

        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Function
        End Try

        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        Return True

    End Function

    Public ReadOnly Property LstCampi() As List(Of ProduzioneCfg.Campo) Implements IImportazioneProduzione.LstCampi
        Get
            ' Returns the list instance itself, so a caller's changes affect later parsing.
            LstCampi = _lstCampi
        End Get
    End Property

    Public Sub New()
        ' The log4net configuration path is relative to the current working directory, while the
        ' field configuration below is read relative to Application.StartupPath.
        log4net.Config.XmlConfigurator.Configure(New System.IO.FileInfo("configurationFiles/log4Net.config"))

        'Carico la configurazione
        Dim prodCfg As New ProduzioneCfg
        _lstCampi = prodCfg.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

        Dim articoloImpl As IArticolo = Nothing
        Dim nuovaRigaProdImpl As INuovaRigaProduzione = Nothing

        articoloImpl = New TorlanoArticoloImpl
        nuovaRigaProdImpl = New TorlanoNuovaRigaProduzioneImpl
        ' The manager receives the article and new-row implementations; its warnings are forwarded
        ' by gestisciSegnalazioni.
        _produzioneManager = New ProduzioneManager(articoloImpl, nuovaRigaProdImpl)

        AddHandler _produzioneManager.segnalazioniPresenti, AddressOf gestisciSegnalazioni
    End Sub

    Private lstSegnalazioni As New List(Of String)

    Public Event segnalazioniPresenti(ByVal lstSegnalazioni As List(Of String)) Implements IImportazioneProduzione.segnalazioniPresenti
    ''' <summary>
    ''' Re-raises the manager's warnings unchanged through this class's own segnalazioniPresenti
    ''' event.
    ''' </summary>
    Private Sub gestisciSegnalazioni(ByVal lstSegnalazioni As List(Of String))
        RaiseEvent segnalazioniPresenti(lstSegnalazioni)
    End Sub

End Class
