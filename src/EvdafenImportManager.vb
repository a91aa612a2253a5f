' Imports fixed-width production text files into ProdRiga rows and saves them through
' ProduzioneManager. Field positions come from a configuration loaded in the constructor. The
' article key goes to ChiaveArticolo and every other field, in configuration order, goes to R001,
' R002 and so on; the file writer and the field-name translations repeat this numbering. Rows are
' read with no production ID. Saving groups them by date, takes one counter ID per distinct date
' and fills the date-derived fields before handing them to the manager. Warnings from reading and
' from the manager reach subscribers through segnalazioniPresenti.
Imports Janus.Windows.GridEX
Imports System.Transactions
Imports Dotnet.Commons.Reflection
Public Class EvdafenImportManager
    Implements IImportazioneArticoli, IImportazioneProduzione

    ''' <summary>
    ''' Caches one production ID per import date, so rows with the same date share it within one
    ''' save.
    ''' </summary>
    Public Class ElencoProduzioni
        Private mData As Date
        Private mAnno As String
        Private mMese As String
        Private mSettimana As String
        Private mGiorno As String
        Private mIdProduzione As Integer

        Public Sub New(ByVal Data As String, ByVal intIDProduzione As Integer)
            mData = CDate(Data)
            mAnno = mData.Year
            mMese = mData.Month
            ' Week number with weeks starting on Monday and week 1 being the first with at least
            ' four days; Settimana below computes it the same way.
            mSettimana = Format(DatePart(DateInterval.WeekOfYear, mData, vbMonday, FirstWeekOfYear.FirstFourDays), "")
            mGiorno = mData.Day
            mIdProduzione = intIDProduzione
        End Sub

        ''' <summary>
        ''' Returns the cached ID only on an exact date and time match, otherwise -1, which
        ''' RitornaProduzione treats as a miss.
        ''' </summary>
        Public Function Uguale(ByVal appData As Date) As Integer
            If Date.Compare(appData, mData) = 0 Then
                Return mIdProduzione
            End If

            Return -1
        End Function

    End Class

    ''' <summary>
    ''' Source of the production counter used by RitornaProduzione.
    ''' </summary>
    Private myDataContext As New ImportAnagraficaDataContext
    Private lstSegnalazioni As New List(Of String)
    'Definizione degli eventi a cui la form si registra
    Public Event CaricamentoAvviato() Implements IImportazioneProduzione.CaricamentoAvviato
    Public Event CaricamentoTerminato() Implements IImportazioneProduzione.CaricamentoTerminato
    Public Event segnalazioniPresenti(ByVal lstSegnalazioni As System.Collections.Generic.List(Of String)) Implements IImportazioneProduzione.segnalazioniPresenti
    Private _produzioneManager As ProduzioneManager
    Private _lstCampi As List(Of ProduzioneCfg.Campo)

#Region "Variabili di gestione Log"
    'Gestione LOG
    Private Shared _loggerApplicazione As log4net.ILog = log4net.LogManager.GetLogger(GetType(DranetroImportManager))
    ''' <summary>
    ''' SalvaProduzione writes deselected-row notices to both this logger and the application
    ''' logger.
    ''' </summary>
    Private Shared _loggerUtente As log4net.ILog = log4net.LogManager.GetLogger("LogUtente")
#End Region

    Public Function importaArticoli() As Boolean Implements IImportazioneArticoli.importaArticoli
        Interaction.MsgBox("NON IMPLEMENTATA!")
    End Function

    ''' <summary>
    ''' Fills pr from one text line. The key field gives ChiaveArticolo, and each other field,
    ''' counted in configuration order with the key skipped, goes to the matching R-property. With
    ''' fields Data, Codice (key) and Lotto, Data goes to R001 and Lotto to R002. A field starting
    ''' at or past the end of the line is left unset. A field that starts inside the line but runs
    ''' past its end makes Substring throw, and the caller reports that line.
    ''' </summary>
    Private Shared Sub leggiRigaProduzione(ByVal chiave As ProduzioneCfg.Campo _
    , ByVal lstCampiGenerici As List(Of ProduzioneCfg.Campo) _
    , ByRef IDProduzione As Integer _
    , ByVal strTesto As String _
    , ByVal dtaDataImportazione As Date _
    , ByVal pr As ProdRiga)
        Dim nomeCampo = ""
        Dim nomeQuery = ""
        Dim id = 0
        Dim t As System.Type
        t = pr.GetType()
        nomeCampo = ""
        id = 0
        pr.IDProduzione = IDProduzione
        pr.ChiaveArticolo = strTesto.Substring(chiave.da, chiave.lunghezza).Trim
        For Each camp In lstCampiGenerici
            If camp.nome <> chiave.nome Then
                id = id + 1

                nomeCampo = "R" & CStr(id).PadLeft(3, "0")

                If strTesto.Length > camp.da Then
                    t.GetProperty(nomeCampo).SetValue(pr, strTesto.Substring(camp.da, camp.lunghezza).Trim, Nothing)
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
        Dim chiave As ProduzioneCfg.Campo = _lstCampi.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
        Dim lstAvvisi As New List(Of String)
        For Each nomeFile As String In file
            Dim numeroRiga As Integer = 0
            ' numeroRiga counts blank lines too, so warnings quote the line's position in the
            ' file.
            For Each strTesto As String In System.IO.File.ReadAllLines(nomeFile)
                numeroRiga += 1
                If strTesto.Trim <> "" Then
                    ' Una riga che non si legge (più corta di un campo, token mancanti) è segnalata e
                    ' saltata: le altre righe si importano.
                    Try
                        Dim pr As New ProdRiga
                        ' 0 only fills the ID parameter. The ID is then reset to Nothing so that
                        ' SalvaProduzione sees an unassigned first row and numbers the
                        ' productions.
                        leggiRigaProduzione(chiave, _lstCampi, 0, strTesto, Now, pr)
                        pr.IDProduzione = Nothing
                        lstRighe.Add(pr)
                    Catch ex As Exception
                        lstAvvisi.Add(String.Format("{0}, riga {1} non importata: {2}", System.IO.Path.GetFileName(nomeFile), numeroRiga, ex.Message))
                    End Try
                End If
            Next
        Next
        ' All unreadable lines of all files are reported in one event after reading, and only if
        ' there is at least one.
        If lstAvvisi.Count > 0 Then RaiseEvent segnalazioniPresenti(lstAvvisi)
        Return lstRighe
    End Function

    ''' <summary>
    ''' Inverse of leggiRigaProduzione: fields are written in configuration order with the key in
    ''' its own position, each padded on the right to lunghezzaScrivi. Longer values are not cut,
    ''' and Nothing values become blanks.
    ''' </summary>
    Private Shared Function scriviRigaProduzione(ByVal chiave As ProduzioneCfg.Campo _
     , ByVal lstCampiGenerici As List(Of ProduzioneCfg.Campo) _
     , ByVal pr As ProdRiga) As String
        Dim risultato = ""
        Dim nomeCampo = ""
        Dim nomeQuery = ""
        Dim id = 0
        Dim t As System.Type
        t = pr.GetType()
        nomeCampo = ""
        id = 0

        For Each camp In lstCampiGenerici
            If camp.nome <> chiave.nome Then
                id = id + 1
                nomeCampo = "R" & CStr(id).PadLeft(3, "0")
                risultato = String.Format("{0}{1}", risultato, Convert.ToString(ObjectUtils.GetProperty(pr, nomeCampo)).PadRight(camp.lunghezzaScrivi))
            Else
                risultato = String.Format("{0}{1}", risultato, Convert.ToString(pr.ChiaveArticolo).PadRight(camp.lunghezzaScrivi))
            End If
        Next
        Return risultato
    End Function

    ''' <summary>
    ''' Resolves a row's production ID from the value of the property named by appProprietaData,
    ''' taken as a date.
    ''' </summary>
    Private Function GetProduzionePerImportazione(ByRef Riga As ProdRiga, ByVal appProprietaData As String, ByVal lstElencoProduzioni As List(Of ElencoProduzioni)) As Integer

        Return RitornaProduzione(Riga.GetType.GetProperty(appProprietaData).GetValue(Riga, Nothing), lstElencoProduzioni)

    End Function

    Public Function SalvaProduzione(ByVal prodRigaSelected As List(Of ProdRiga), ByVal prodRigaDeSelected As List(Of ProdRiga)) As Boolean Implements IImportazioneProduzione.SalvaProduzione
        Dim lstProduzioni As New List(Of ElencoProduzioni)

        ' Deselected rows are only logged. Selected rows are saved only when there is at least
        ' one, and an empty selection still returns True.
        If Not prodRigaDeSelected Is Nothing Then
            For Each r In prodRigaDeSelected
                _loggerApplicazione.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", r.ChiaveArticolo, r.IDProduzione))
                _loggerUtente.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", r.ChiaveArticolo, r.IDProduzione))
            Next
        End If

        If prodRigaSelected.Count > 0 Then
            Dim mod1Pdf = New ModuliPDFDataContext
            Dim provNomeCampoData = ""
            ' provNomeCampoData is used below as the name of the ProdRiga property that holds each
            ' row's date.
            Dim nomeColonnaChiaveData As String = mod1Pdf.getCampoTraduzione("ProdRiga", Manager.CFGManager.lblData, Manager.CFGManager.LinguaBase, provNomeCampoData)
            'prendo il nome che deve avere la tabella inerente la produzione
            If prodRigaSelected(0).IDProduzione Is Nothing Then
                For Each pr In prodRigaSelected
                    pr.IDProduzione = RitornaProduzione(pr.GetType.GetProperty(provNomeCampoData).GetValue(pr, Nothing), lstProduzioni)
                    ' R002 is read as the date text. Year, month, week and day are stored
                    ' unpadded; for example, month 3 becomes "3".
                    pr.R005 = Anno(pr.R002)
                    pr.R006 = Mese(pr.R002)
                    pr.R008 = Settimana(pr.R002)
                    pr.R009 = Giorno(pr.R002)
                Next
            End If

            Try
                ' On an import failure the message is shown, the error is logged and False is
                ' returned, while the rows keep the IDs already assigned.
                _produzioneManager.import(prodRigaSelected.ToArray())
            Catch ex As Exception
                frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                _loggerApplicazione.Error("Errore salva righe produzione", ex)
                Return False
            End Try
        End If
        Return True
    End Function

    ''' <summary>
    ''' Scans the cache and keeps the first match; on a miss it takes a new value from the
    ''' Produzione counter and caches it. For dates A, A, B in that order, the first A gets a new ID
    ''' n, the second A reuses n and B gets another counter value.
    ''' </summary>
    Private Function RitornaProduzione(ByVal strData As String, ByRef lstProduzioni As List(Of ElencoProduzioni)) As Integer
        Dim id = -1
        For Each produzione In lstProduzioni
            If id = -1 Then
                ' strData is parsed with CDate on each comparison, so text that is not a date
                ' throws to the caller.
                id = produzione.Uguale(CDate(strData))
            End If

        Next

        If id = -1 Then
            id = myDataContext.getContatore("Produzione")
            lstProduzioni.Add(New ElencoProduzioni(strData, id))
        End If

        Return id
    End Function

    ''' <summary>
    ''' The configuration is reloaded from the settings file here rather than taken from _lstCampi.
    ''' Without a key field the user is warned and False is returned. An empty selection writes
    ''' nothing and returns True.
    ''' </summary>
    Public Function SalvaProduzione2File(ByVal prodRigaSelected As List(Of ProdRiga), ByVal fileName As String) As Boolean Implements IImportazioneProduzione.SalvaProduzione2File
        If prodRigaSelected.Count > 0 Then
            Using sWriter As New System.IO.StreamWriter(fileName)

                'leggo la configurazione
                Dim prodCfg As New ProduzioneCfg
                Dim lstCampi = prodCfg.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)
                Dim campoChiave As ProduzioneCfg.Campo
                If lstCampi.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
                    campoChiave = lstCampi.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
                Else
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                    Return False
                End If
                For Each Riga In prodRigaSelected
                    sWriter.WriteLine(scriviRigaProduzione(campoChiave, lstCampi, Riga))
                Next
            End Using
        End If
        Return True
    End Function

    ''' <summary>
    ''' Rebuilds the base-language column captions for ProdRiga. Old entries are deleted and
    ''' submitted first; then ChiaveArticolo is captioned with the key field's name and each
    ''' R-column with its field's name.
    ''' </summary>
    Public Function settaNomeCampi() As Boolean Implements IImportazioneProduzione.settaNomeCampi
        Dim prodCfg = New ProduzioneCfg
        Dim lstCampi = prodCfg.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)
        Dim campoChiave As ProduzioneCfg.Campo
        If lstCampi.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
            campoChiave = lstCampi.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
        Else
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return False
        End If
        Dim c As stickerDBDataContext
        Try
            c = New stickerDBDataContext
            Dim lstFiguraTrad = (From ent In c.TraduzioneCampo Where ent.Tabella = "ProdRiga" And ent.Lingua = Manager.CFGManager.LinguaBase Select ent)
            c.TraduzioneCampo.DeleteAllOnSubmit(lstFiguraTrad)
            c.SubmitChanges()
            Dim ent1 As New TraduzioneCampo
            ent1.Campo = "ChiaveArticolo"
            ent1.Tabella = "ProdRiga"
            ent1.Lingua = Manager.CFGManager.LinguaBase
            ent1.Traduzione = campoChiave.nome
            c.TraduzioneCampo.InsertOnSubmit(ent1)
            Dim id = 0
            Dim nomeCampo = ""
            For Each camp In lstCampi
                ' The key field is skipped, so the numbering matches leggiRigaProduzione.
                If camp.nome <> campoChiave.nome Then
                    id = id + 1
                    nomeCampo = "R" & CStr(id).PadLeft(3, "0")
                    Dim ent = New TraduzioneCampo
                    ent.Campo = nomeCampo
                    ent.Tabella = "ProdRiga"
                    ent.Lingua = Manager.CFGManager.LinguaBase
                    ent.Traduzione = camp.nome
                    c.TraduzioneCampo.InsertOnSubmit(ent)
                End If
            Next

            c.SubmitChanges()
        Catch ex As Exception
            ' Any database error is shown to the user and returns False; the success message
            ' appears only after the final submit.
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return False
        End Try
        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        Return True
    End Function

    ''' <summary>
    ''' The configuration loaded once by the constructor, which is the same list GetLstProdRiga
    ''' reads.
    ''' </summary>
    Public ReadOnly Property LstCampi() As List(Of ProduzioneCfg.Campo) Implements IImportazioneProduzione.LstCampi
        Get
            Return _lstCampi
        End Get
    End Property

    ''' <summary>
    ''' Loads the field config once into _lstCampi and wires the Evdafen implementations into
    ''' ProduzioneManager. The manager's warnings are then forwarded to this class's subscribers.
    ''' </summary>
    Public Sub New()

        'inizializzazioni
        log4net.Config.XmlConfigurator.Configure(New System.IO.FileInfo("configurationFiles/log4Net.config"))
        Dim prodCfg = New ProduzioneCfg
        ' Loaded once here. GetLstProdRiga and LstCampi use this list, while SalvaProduzione2File
        ' and settaNomeCampi reread the file.
        _lstCampi = prodCfg.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)
        Dim appImportaArticoli As IArticolo = Nothing
        Dim appNuovaRigaProduzione As INuovaRigaProduzione = Nothing
        appImportaArticoli = New EvdafenArticoloImpl()
        appNuovaRigaProduzione = New EvdafenNuovaRigaProduzioneImpl()
        _produzioneManager = New ProduzioneManager(appImportaArticoli, appNuovaRigaProduzione)
        AddHandler _produzioneManager.segnalazioniPresenti, AddressOf gestisciSegnalazioni
    End Sub


    Private Sub gestisciSegnalazioni(ByVal lstSegnalazioni As List(Of String))
        RaiseEvent segnalazioniPresenti(lstSegnalazioni)
    End Sub
    ''' <summary>
    ''' Returns the week as an Integer by converting the formatted text back.
    ''' </summary>
    Private Function Settimana(ByVal strData As String) As Integer
        Dim mData = CDate(strData)
        Return Format(DatePart(DateInterval.WeekOfYear, mData, vbMonday, FirstWeekOfYear.FirstFourDays), "")
    End Function
    Private Function Anno(ByVal strData As String) As String
        Return CDate(strData).Year
    End Function
    Private Function Mese(ByVal strData As String) As String
        Return CDate(strData).Month
    End Function
    Private Function Giorno(ByVal strData As String) As String
        Return CDate(strData).Day
    End Function

End Class
