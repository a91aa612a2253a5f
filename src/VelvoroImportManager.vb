' Imports article master data by running two SQL scripts, and turns pending ProduzioniVelvoro rows
' into ProdRiga objects using the field mapping that the constructor loads from the production
' configuration file. The user's selection comes back through SalvaProduzione, which assigns one
' production number per year and week, passes the rows to ProduzioneManager.import and then marks
' the matching source rows as processed. SalvaProduzione2File writes the same rows as fixed-width
' text. settaNomeCampi rebuilds the TraduzioneCampo names that leggiRigaProduzione and
' SalvaProduzione resolve through getCampoTraduzione. Its R001, R002 numbering must therefore
' match the numbering in scriviRigaProduzione.
Imports System
Imports System.IO
Imports System.Collections.Generic
Imports System.Linq
Imports System.Linq.Expressions

Imports System.Data


Imports stickerManager.Manager
Imports stickerManager.stickerDBDatacontext
Imports stickerManager.ModuliPDFDataContext
Imports stickerManager.VelvoroDataContext

Imports stickerManager.ImportAnagraficaDataContext

Public Class VelvoroImportManager
    Implements stickerManager.IImportazioneArticoli, stickerManager.IImportazioneProduzione


    ''' <summary>
    ''' Created in the constructor with the Velvoro article and row repositories. SalvaProduzione
    ''' hands it the selected rows, and its segnalazioniPresenti event is forwarded to this class's
    ''' subscribers.
    ''' </summary>
    Private _produzioneManager As stickerManager.ProduzioneManager


    ''' <summary>
    ''' SalvaProduzione writes each deselected row to both loggers: this type-named application
    ''' logger and the "LogUtente" user logger below.
    ''' </summary>
    Private Shared ReadOnly _loggerApplicazione As log4net.ILog = log4net.LogManager.GetLogger(GetType(VelvoroImportManager))
    Private Shared ReadOnly _loggerUtente As log4net.ILog = log4net.LogManager.GetLogger("LogUtente")


#Region "Proprieta'"
    ''' <summary>
    ''' Loaded once in the constructor and read by GetLstProdRiga. Each Campo names a ProdRiga
    ''' property (sKey) and either a ProduzioniVelvoro property to copy from (valore) or a fixed
    ''' default (sDefault).
    ''' </summary>
    Private _lstCampi As List(Of stickerManager.ProduzioneCfg.Campo)
    ''' <summary>
    ''' lista che contiene i nomi delle proprieta' delle colonne da salvare nel file produzione
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public ReadOnly Property LstCampi() As List(Of stickerManager.ProduzioneCfg.Campo) Implements IImportazioneProduzione.LstCampi
        Get
            Return _lstCampi
        End Get
    End Property

    ''' <summary>
    ''' Only RitornaProduzione uses this context, to draw new production numbers from the
    ''' "Produzione" counter.
    ''' </summary>
    Private myDataContext As New ImportAnagraficaDataContext


#End Region


#Region "Costruttori"
    Public Sub New()
        Dim config As System.IO.FileInfo
        ' This relative path resolves against the current working directory, unlike the
        ' configuration paths below, which are built from Application.StartupPath.
        config = New System.IO.FileInfo("configurationFiles/log4Net.config")
        log4net.Config.XmlConfigurator.Configure(config)


        Dim PC As New ProduzioneCfg

        ' The field list comes from the file named by the ProduzioneConfig setting in the startup
        ' folder, so it reflects that file as it was when this object was built.
        _lstCampi = PC.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

        Dim articoloRepository As stickerManager.IArticolo = Nothing
        Dim nuovaRigaProduzioneRepository As stickerManager.INuovaRigaProduzione = Nothing

        articoloRepository = New VelvoroArticoloImpl
        nuovaRigaProduzioneRepository = New VelvoroNuovaRigaProduzioneImpl

        _produzioneManager = New stickerManager.ProduzioneManager(articoloRepository, nuovaRigaProduzioneRepository)
        AddHandler _produzioneManager.segnalazioniPresenti, AddressOf gestisciSegnalazioni
    End Sub
#End Region

#Region "Funzioni"

    Private lstSegnalazioni As New List(Of String)
    ''' <summary>
    ''' The parameter shadows the field of the same name. The manager's list is passed through
    ''' unchanged.
    ''' </summary>
    Private Sub gestisciSegnalazioni(ByVal lstSegnalazioni As List(Of String))
        RaiseEvent segnalazioniPresenti(lstSegnalazioni)
    End Sub

    ''' <summary>
    ''' Runs import.sql and then importAllegati.sql over one SMO ServerConnection, bracketed by the
    ''' loading events. Any failure shows a message box and rethrows wrapped, so
    ''' CaricamentoTerminato is raised only after both scripts succeed.
    ''' </summary>
    Public Function importaArticoli() As Boolean Implements stickerManager.IImportazioneArticoli.importaArticoli
        Dim scrpt As String
        Dim strScript As String


        Try
            Dim serverConnection As New Microsoft.SqlServer.Management.Common.ServerConnection(New SqlClient.SqlConnection(My.Settings.stickerDBConnectionString))
            strScript = ""
            RaiseEvent CaricamentoAvviato()

            scrpt = ""
            scrpt = File.ReadAllText(System.Windows.Forms.Application.StartupPath & "\SQLscript\import.sql")
            strScript = scrpt
            serverConnection.ExecuteNonQuery(strScript)

            scrpt = ""
            scrpt = File.ReadAllText(System.Windows.Forms.Application.StartupPath & "\SQLscript\importAllegati.sql")
            strScript = scrpt
            serverConnection.ExecuteNonQuery(strScript)


            RaiseEvent CaricamentoTerminato()

            Return True
        Catch ex As Exception
            frmMsgBox.MostraMessaggio("Classe: importaArticoli" & vbNewLine & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Throw New Exception("Classe: importaArticoli", ex)
        End Try

    End Function


    ''' <summary>
    ''' Trasforma una linea in una riga della tabella di produzione
    ''' </summary>
    ''' <param name="appProduzione"></param>
    ''' <param name="lstCampiGenerici"></param>
    ''' <param name="IDProduzione"></param>
    ''' <param name="pr"></param>
    ''' <remarks></remarks>
    Private Shared Sub leggiRigaProduzione(ByRef appProduzione As ProduzioniVelvoro, ByVal lstCampiGenerici As List(Of stickerManager.ProduzioneCfg.Campo), ByRef IDProduzione As Integer, ByVal pr As stickerManager.ProdRiga)
        ' Each step stores a description of the field being set here, so the wrapped exception
        ' names the mapping that failed.
        Dim strValoreDomanda As String = ""
        Dim strNomeCampo As String = ""
        Dim db As stickerManager.ModuliPDFDataContext

        Try
            db = New stickerManager.ModuliPDFDataContext

            Dim dataIns As DateTime = Now
            pr.IDProduzione = IDProduzione
            pr.ChiaveArticolo = appProduzione.CodiceArticolo

            'Ottengo tipo e proprietà della classe appProduzione
            Dim appProdType As Type = appProduzione.GetType()
            Dim prodRigaType As Type = pr.GetType()

            Dim strValore As String
            Dim strCampo2 As String = ""
            Dim intNumRiga As Integer = 0

            ' Fields are processed in configuration order. When valore is set, the named
            ' ProduzioniVelvoro property is copied into the ProdRiga property sKey by reflection.
            ' For example, sKey "R001" with valore "CodiceArticolo" copies the article code into
            ' R001. Otherwise sDefault is written if it is non-empty, and when both are empty the
            ' property is left untouched.
            For Each appCampo As ProduzioneCfg.Campo In lstCampiGenerici
                intNumRiga += 1
                If appCampo.valore <> "" Then
                    strNomeCampo = appCampo.sKey & " - " & appCampo.valore
                    'In appCampo.sKey c'è il nome della proprietà dell'oggetto prodRiga;
                    'inserisco nell'oggetto prodRiga la proprietà relativa 
                    'con valore corrispondente dell'oggetto appProduzione. 
                    strValore = appProdType.GetProperty(appCampo.valore).GetValue(appProduzione, Nothing)
                    prodRigaType.GetProperty(appCampo.sKey).SetValue(pr, strValore, Nothing)
                Else
                    If appCampo.sDefault <> "" Then
                        strNomeCampo = appCampo.sKey & " - DEFAULT:" & appCampo.sDefault
                        strValore = appCampo.sDefault
                        prodRigaType.GetProperty(appCampo.sKey).SetValue(pr, strValore, Nothing)
                    End If
                End If
            Next


            strNomeCampo = "Impostazione Anno e settimana"

            'aggiungo l'anno e la settimana
            Dim DataOrdine As Date = appProdType.GetProperty("DataOrdine").GetValue(appProduzione, Nothing)
            Dim idCamp As Integer = 0

            idCamp = db.getCampoTraduzione("ProdRiga", stickerManager.Manager.CFGManager.lblAnno, stickerManager.Manager.CFGManager.LinguaBase, strCampo2)
            prodRigaType.GetProperty(strCampo2).SetValue(pr, CStr(DataOrdine.Year), Nothing)

            idCamp = db.getCampoTraduzione("ProdRiga", stickerManager.Manager.CFGManager.lblSettimana, stickerManager.Manager.CFGManager.LinguaBase, strCampo2)
            ' Weeks start on Monday, and the week containing 1 January counts as week 1 only if at
            ' least four of its days fall in the new year. Format with an empty pattern gives the
            ' bare number, such as "7".
            prodRigaType.GetProperty(strCampo2).SetValue(pr, Format(DatePart(DateInterval.WeekOfYear, DataOrdine, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays), ""), Nothing)


            pr.UserIns = My.User.Name
            pr.DataIns = dataIns
            ' ID is reset to 0 and IDProduzione is set from the caller, who may overwrite it.
            pr.ID = 0

        Catch ex As Exception
            Throw New Exception("Errore nel caricamento dei dati dalla tabella di produzione: " & strNomeCampo, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds one fixed-width line by walking the fields in configuration order. The key field's
    ''' value is read from the property named after it. Every other field is read from R001, R002, …
    ''' with the numbers counting only non-key fields, which is the same numbering settaNomeCampi
    ''' stores. Each value is right-padded to lunghezzaScrivi, and PadRight never truncates, so a
    ''' longer value widens the line. For example, with fields K(key,5), B(3) and C(4), the line is
    ''' K padded to 5, then R001 padded to 3, then R002 padded to 4. A Nothing non-key value becomes
    ''' blanks, but the key property must be non-null because ToString is called on it.
    ''' </summary>
    Private Shared Function scriviRigaProduzione(ByVal chiave As ProduzioneCfg.Campo, ByVal lstCampiGenerici As List(Of stickerManager.ProduzioneCfg.Campo), ByVal pr As stickerManager.ProdRiga) As String
        Dim Riga As String = ""
        Dim rigaType As Type = pr.GetType()
        Dim strProprieta As String = ""

        Dim intCounter As Integer = 0
        For Each appCampo As ProduzioneCfg.Campo In lstCampiGenerici
            If appCampo.nome <> chiave.nome Then
                intCounter += 1
                strProprieta = "R" & intCounter.ToString().PadLeft(3, "0"c)
                Riga = String.Format("{0}{1}", Riga, Convert.ToString(Dotnet.Commons.Reflection.ObjectUtils.GetProperty(pr, strProprieta)).PadRight(appCampo.lunghezzaScrivi))
            Else
                Riga = String.Format("{0}{1}", Riga, Dotnet.Commons.Reflection.ObjectUtils.GetProperty(pr, chiave.nome).ToString.PadRight(appCampo.lunghezzaScrivi))
            End If
        Next

        Return Riga

    End Function

    ''' <summary>
    ''' Builds one ProdRiga per pending row. IDProduzione is cleared so that SalvaProduzione assigns
    ''' production numbers. On any error it shows the message, logs it as Fatal and returns Nothing
    ''' rather than a partial list.
    ''' </summary>
    Public Function GetLstProdRiga(ByVal file() As String) As List(Of ProdRiga) Implements IProdInput.GetLstProdRiga
        Try
            ' The rows come from ProduzioniVelvoro (rows not yet imported), not from the files.
            Dim lstRighe As New List(Of ProdRiga)
            Dim dbProduzione As New VelvoroDataContext
            For Each appProduzione As ProduzioniVelvoro In (From p In dbProduzione.ProduzioniVelvoro Where p.Stato <> STATO_RIGA.elaborato).ToList()
                Dim pr As New ProdRiga
                leggiRigaProduzione(appProduzione, _lstCampi, 0, pr)
                pr.IDProduzione = Nothing
                lstRighe.Add(pr)
            Next
            Return lstRighe
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Dim loggerApplicazione As log4net.ILog = log4net.LogManager.GetLogger("VelvoroImportManager")
            loggerApplicazione.Fatal("Errore nella conversione tra files e righe.", ex)
        End Try

        Return Nothing
    End Function
    ''' <summary>
    ''' Reads the year and week strings from the two named ProdRiga properties and defers to
    ''' RitornaProduzione with the caller's cache.
    ''' </summary>
    Private Function GetProduzionePerImportazione(ByRef Riga As ProdRiga, ByVal appProprietaAnno As String, ByVal appProprietaSettimana As String, _
    ByVal lstElencoProduzioni As List(Of ElencoProduzioni)) As Integer

        Dim strAnno As String
        Dim strSettimana As String
        strAnno = Riga.GetType().GetProperty(appProprietaAnno).GetValue(Riga, Nothing)
        strSettimana = Riga.GetType().GetProperty(appProprietaSettimana).GetValue(Riga, Nothing)

        Return RitornaProduzione(strAnno, strSettimana, lstElencoProduzioni)

    End Function
    ''' <summary>
    ''' A cache entry pairing a year and week with the production number assigned to them during one
    ''' save.
    ''' </summary>
    Public Class ElencoProduzioni
        Private mAnno As String
        Private mSettimana As String
        Private mIdProduzione As Integer

        Sub New(ByVal strAnno As String, ByVal strSettimana As String, _
        ByVal intIDProduzione As Integer)
            mAnno = strAnno
            mSettimana = strSettimana
            mIdProduzione = intIDProduzione
        End Sub

        ''' <summary>
        ''' Returns the stored number when both strings match exactly, and -1 otherwise. The -1 is
        ''' the "not found" marker that RitornaProduzione relies on.
        ''' </summary>
        Function Uguale(ByVal strAnno As String, ByVal strSettimana As String) As Integer
            If strAnno = mAnno And strSettimana = mSettimana Then
                Return mIdProduzione
            End If
            Return -1
        End Function
    End Class

    ''' <summary>
    ''' Deselected rows are only logged. Selected rows get production numbers, are imported through
    ''' the manager and then have their source rows marked as processed, in that order.
    ''' </summary>
    Public Function SalvaProduzione(ByVal prodRigaSelected As List(Of ProdRiga), ByVal prodRigaDeSelected As List(Of ProdRiga)) As Boolean Implements IProdOutput.SalvaProduzione
        If Not prodRigaDeSelected Is Nothing Then
            For Each pr As ProdRiga In prodRigaDeSelected
                _loggerApplicazione.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", pr.ChiaveArticolo, pr.IDProduzione))
                _loggerUtente.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", pr.ChiaveArticolo, pr.IDProduzione))
            Next
        End If

        If prodRigaSelected.Count > 0 Then
            Dim dbc As New ModuliPDFDataContext

            'dichiarazioni delle variabili per il recupero della produzione

            Dim codCampoAnno As String = ""
            Dim codCampoSettimana As String = ""
            Dim ProprietaAnno As String
            Dim ProprietaSettimana As String
            ' A new, empty cache for each call, so grouping by year and week applies only within
            ' one save.
            Dim lstElencoProduzioni As New List(Of ElencoProduzioni)

            ' The property names used below are the ones returned through codCampoAnno and
            ' codCampoSettimana.
            ProprietaAnno = dbc.getCampoTraduzione("ProdRiga", Manager.CFGManager.lblAnno, Manager.CFGManager.LinguaBase, codCampoAnno)
            ProprietaSettimana = dbc.getCampoTraduzione("ProdRiga", Manager.CFGManager.lblSettimana, Manager.CFGManager.LinguaBase, codCampoSettimana)

            ' The first row decides for the whole list. Numbers are assigned only if it has no
            ' IDProduzione, which is the case for rows built by GetLstProdRiga. For example, rows
            ' in weeks 5, 5 and 6 of one year draw two counter values, and the first two rows
            ' share the first one.
            If prodRigaSelected(0).IDProduzione Is Nothing Then
                For Each pr As ProdRiga In prodRigaSelected
                    pr.IDProduzione = RitornaProduzione(pr.GetType.GetProperty(codCampoAnno).GetValue(pr, Nothing), pr.GetType.GetProperty(codCampoSettimana).GetValue(pr, Nothing), lstElencoProduzioni)
                Next
            End If

            Try
                ' If the import fails, the method returns False before any source row is marked,
                ' so those rows stay pending and reappear on the next GetLstProdRiga.
                _produzioneManager.import(prodRigaSelected.ToArray())
            Catch ex As Exception
                frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                _loggerApplicazione.Error("Errore salva righe produzione", ex)
                Return False
            End Try
        End If

        Dim CodCampoChiaveArticolo As New ModuliPDFDataContext
        Dim ChiaveArticolo As String = ""
        ' Finds which ProdRiga property holds the "Progressivo" column. Its value is compared as a
        ' string with ProduzioniVelvoro.ID.
        CodCampoChiaveArticolo.getCampoTraduzione("ProdRiga", "Progressivo", Manager.CFGManager.LinguaBase, ChiaveArticolo)

        Dim chiaveTrovata As Boolean
        Dim dbProduzione As New VelvoroDataContext
        For Each appProdRiga As ProdRiga In prodRigaSelected
            ' Without a "Progressivo" column (e.g. a production created by hand) there is no source row to mark.
            If String.IsNullOrEmpty(ChiaveArticolo) Then Exit For
            Dim prod As ProduzioniVelvoro = dbProduzione.ProduzioniVelvoro.FirstOrDefault(Function(appRow) appRow.ID = CStr(appProdRiga.GetType().GetProperty(ChiaveArticolo).GetValue(appProdRiga, Nothing)))
            chiaveTrovata = (Not prod Is Nothing)
            ' Rows with no matching source are skipped without notice. All status changes are
            ' saved by the single SubmitChanges after the loop.
            If chiaveTrovata Then
                prod.Stato = STATO_RIGA.elaborato
            End If
        Next
        dbProduzione.SubmitChanges()
        Return True
    End Function

    ''' <summary>
    ''' Scans the cache and keeps the first number whose year and week both match. If none matches,
    ''' it draws the next "Produzione" counter value and adds it to the cache, so later rows with
    ''' the same pair reuse it. Each new pair costs one counter read from the database.
    ''' </summary>
    Private Function RitornaProduzione(ByVal strAnno As String, ByVal strSettimana As String, _
    ByRef lstProduzioni As List(Of ElencoProduzioni)) As Integer

        ' Rows of the same year and week in one save share one production.
        Dim tmpProd As Integer = -1
        For Each ep As ElencoProduzioni In lstProduzioni
            If tmpProd = -1 Then tmpProd = ep.Uguale(strAnno, strSettimana)
        Next
        If tmpProd = -1 Then
            tmpProd = myDataContext.getContatore("Produzione")
            lstProduzioni.Add(New ElencoProduzioni(strAnno, strSettimana, tmpProd))
        End If

        Return tmpProd
    End Function
    ''' <summary>
    ''' Reloads the field list from the configuration file rather than using _lstCampi, and requires
    ''' a field that isChiaveArticolo accepts. An empty selection writes no file and still returns
    ''' True.
    ''' </summary>
    Public Function SalvaProduzione2File(ByVal prodRigaSelected As List(Of stickerManager.ProdRiga), ByVal fileName As String) As Boolean Implements stickerManager.IProdOutput.SalvaProduzione2File
        If prodRigaSelected.Count > 0 Then
            ' The StreamWriter opens the file and replaces any existing content before the key
            ' check. So when the key field is missing, the method returns False and the file is
            ' left empty.
            Using tw As New StreamWriter(fileName)

                Dim _produzioneCfg As New stickerManager.ProduzioneCfg
                Dim lstCampi As List(Of stickerManager.ProduzioneCfg.Campo)

                lstCampi = _produzioneCfg.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

                Dim campoChiave As stickerManager.ProduzioneCfg.Campo
                If lstCampi.Exists(AddressOf stickerManager.ProduzioneCfg.isChiaveArticolo) Then
                    campoChiave = lstCampi.Find(AddressOf stickerManager.ProduzioneCfg.isChiaveArticolo)
                Else
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                    Return False
                End If

                For Each pr As stickerManager.ProdRiga In prodRigaSelected
                    tw.WriteLine(scriviRigaProduzione(campoChiave, lstCampi, pr))
                Next

            End Using
        End If

        Return True
    End Function
    ''' <summary>
    ''' Rebuilds the base-language TraduzioneCampo entries for ProdRiga from the configuration file.
    ''' The key field is mapped to "ChiaveArticolo", and the other fields to R001, R002, … in
    ''' configuration order. This must match the numbering in scriviRigaProduzione. A missing key
    ''' field or any error shows a message and returns False, and success shows a confirmation and
    ''' returns True.
    ''' </summary>
    Public Function settaNomeCampi() As Boolean Implements IImportazioneProduzione.settaNomeCampi
        Dim _produzioneCfg As New stickerManager.ProduzioneCfg
        Dim lstCampi As List(Of stickerManager.ProduzioneCfg.Campo)

        lstCampi = _produzioneCfg.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

        Dim campoChiave As stickerManager.ProduzioneCfg.Campo
        If lstCampi.Exists(AddressOf stickerManager.ProduzioneCfg.isChiaveArticolo) Then
            campoChiave = lstCampi.Find(AddressOf stickerManager.ProduzioneCfg.isChiaveArticolo)
        Else
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Function
        End If

        Try
            Dim db As New stickerDBDataContext

            'elimino tutte le voci della tabella per la tabella corrente
            Dim entities = From ent In db.TraduzioneCampo _
                                                           Where ent.Tabella = "ProdRiga" And ent.Lingua = Manager.CFGManager.LinguaBase _
                                                           Select ent
            db.TraduzioneCampo.DeleteAllOnSubmit(entities)

            ' The deletion is committed on its own before the inserts. If the second SubmitChanges
            ' fails, the ProdRiga entries are left deleted and not replaced.
            db.SubmitChanges()

            Dim traduzione As New TraduzioneCampo
            traduzione.Campo = "ChiaveArticolo"
            traduzione.Tabella = "ProdRiga"
            traduzione.Lingua = Manager.CFGManager.LinguaBase
            traduzione.Traduzione = campoChiave.nome

            db.TraduzioneCampo.InsertOnSubmit(traduzione)

            Dim intCounter As Integer = 0
            Dim campo As String
            For Each appCampo As ProduzioneCfg.Campo In lstCampi
                If appCampo.nome <> campoChiave.nome Then
                    intCounter += 1
                    campo = "R" & intCounter.ToString().PadLeft(3, "0"c)
                    Dim traduzione1 As New TraduzioneCampo
                    traduzione1.Campo = campo
                    traduzione1.Tabella = "ProdRiga"
                    traduzione1.Lingua = Manager.CFGManager.LinguaBase
                    traduzione1.Traduzione = appCampo.nome

                    db.TraduzioneCampo.InsertOnSubmit(traduzione1)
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
#End Region
#Region "Eventi"

    Public Event CaricamentoAvviato() Implements IImportazioneProduzione.CaricamentoAvviato
    Public Event CaricamentoTerminato() Implements IImportazioneProduzione.CaricamentoTerminato
    Public Event segnalazioniPresenti(ByVal lstSegnalazioni As List(Of String)) Implements IImportazioneProduzione.segnalazioniPresenti

    Private velvoroDC As New VelvoroDataContext

#End Region

End Class
