' Reads fixed-width production text files into ProdRiga objects, saves the selected rows through a
' ProduzioneManager, writes rows back out in the same layout, and rebuilds the ProdRiga field-name
' translations. The field layout comes from the configuration file that the constructor loads into
' _lstCampi. Reading, writing and settaNomeCampi all number the non-key fields R001, R002 and so
' on in list order, so they stay aligned only while that order is unchanged. Rows read by
' GetLstProdRiga carry no production ID; SalvaProduzione assigns one per distinct date and fills
' the year, month, week and day columns before import. Warnings from parsing and from
' ProduzioneManager reach callers through segnalazioniPresenti.
Imports System.IO
Imports Dotnet.Commons.Reflection

Public Class PelvonixImportManager
    Implements IImportazioneArticoli
    Implements IImportazioneProduzione

    Private _produzioneManager As ProduzioneManager
    Private _lstCampi As List(Of ProduzioneCfg.Campo)

    Public ReadOnly Property LstCampi As List(Of ProduzioneCfg.Campo) Implements IImportazioneProduzione.LstCampi
        Get
            Return _lstCampi
        End Get
    End Property


    Private myDataContext As ImportAnagraficaDataContext = New ImportAnagraficaDataContext()
    Private Shared _loggerApplicazione As log4net.ILog = log4net.LogManager.GetLogger(GetType(DranetroImportManager))
    Private Shared _loggerUtente As log4net.ILog = log4net.LogManager.GetLogger("LogUtente")

    Public Event CaricamentoAvviato() Implements IImportazioneProduzione.CaricamentoAvviato

    Public Event CaricamentoTerminato() Implements IImportazioneProduzione.CaricamentoTerminato

    Private lstSegnalazioni As List(Of String) = New List(Of String)
    Public Event segnalazioniPresenti(ByVal lstSegnalazioni As List(Of String)) Implements IImportazioneProduzione.segnalazioniPresenti

    Public Function importaArticoli() As Boolean Implements IImportazioneArticoli.importaArticoli
        Interaction.MsgBox("NON IMPLEMENTATA!")

    End Function


    ''' <summary>
    ''' Fills pr from one fixed-width line. The key field goes to ChiaveArticolo, and every other
    ''' field, in list order, goes to the property R001, R002 and so on, found by reflection. For a
    ''' layout Data(0,10), Chiave(10,8), Qta(18,5), the key is characters 10 to 17, Data lands in
    ''' R001 and Qta in R002. A missing R property, or a field that starts inside the line but runs
    ''' past its end, throws; the caller turns that into a warning.
    ''' </summary>
    Private Shared Sub leggiRigaProduzione(ByVal chiave As ProduzioneCfg.Campo, ByVal lstCampiGenerici As List(Of ProduzioneCfg.Campo), _
                                           ByRef IDProduzione As Integer, ByVal strTesto As String, ByVal dtaDataImportazione As Date, ByVal pr As ProdRiga)

        Dim strRiga As String
        Dim t As Type
        Dim pi As System.Reflection.PropertyInfo

        pr.IDProduzione = IDProduzione
        pr.ChiaveArticolo = strTesto.Substring(chiave.da, chiave.lunghezza).Trim
        strRiga = ""
        t = pr.GetType()

        Dim iCont As Integer = 0
        For Each c As ProduzioneCfg.Campo In lstCampiGenerici
            If c.nome <> chiave.nome Then
                iCont += 1
                ' The counter advances only for non-key fields, so wherever the key sits in the
                ' layout, the R numbers have no gap.
                strRiga = "R" & iCont.ToString().PadLeft(3, "0")


                ' A field that starts at or beyond the end of the line is left unset rather than
                ' read.
                If strTesto.Length > c.da Then
                    pi = t.GetProperty(strRiga)
                    pi.SetValue(pr, strTesto.Substring(c.da, c.lunghezza).Trim, Nothing)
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
            ' numeroRiga counts every line, blank ones included, so the number in a warning is the
            ' real 1-based line of the file.
            Dim numeroRiga As Integer = 0
            For Each strTesto As String In System.IO.File.ReadAllLines(nomeFile)
                numeroRiga += 1
                If strTesto.Trim <> "" Then
                    ' Una riga che non si legge (più corta di un campo, token mancanti) è segnalata e
                    ' saltata: le altre righe si importano.
                    Try
                        Dim pr As New ProdRiga
                        leggiRigaProduzione(chiave, _lstCampi, 0, strTesto, Now, pr)
                        ' leggiRigaProduzione stores 0 here. Resetting it to Nothing is what makes
                        ' SalvaProduzione treat these rows as needing a production ID.
                        pr.IDProduzione = Nothing
                        lstRighe.Add(pr)
                    Catch ex As Exception
                        lstAvvisi.Add(String.Format("{0}, riga {1} non importata: {2}", System.IO.Path.GetFileName(nomeFile), numeroRiga, ex.Message))
                    End Try
                End If
            Next
        Next
        ' Problems from all files arrive in one event, raised only when at least one line was
        ' skipped; the rows that parsed are still returned.
        If lstAvvisi.Count > 0 Then RaiseEvent segnalazioniPresenti(lstAvvisi)
        Return lstRighe
    End Function

    ''' <summary>
    ''' Inverse of leggiRigaProduzione: walks the layout in list order and appends each value
    ''' right-padded to lunghezzaScrivi, taking the key column from ChiaveArticolo and the rest from
    ''' R001, R002 and so on. "AB" in a field with lunghezzaScrivi 5 becomes "AB   ". PadRight never
    ''' truncates, so a longer value shifts every later column right. A null property becomes an
    ''' empty string, so its column is all spaces.
    ''' </summary>
    Private Shared Function scriviRigaProduzione(ByVal chiave As ProduzioneCfg.Campo, ByVal lstCampiGenerici As List(Of ProduzioneCfg.Campo), ByVal pr As ProdRiga) As String
        Dim strRiga As String
        Dim strTesto As String

        strTesto = ""
        Dim t As Type
        t = pr.GetType()

        Dim strProprieta As String
        strProprieta = ""

        Dim iCont As Integer = 0
        For Each c As ProduzioneCfg.Campo In lstCampiGenerici
            If c.nome <> chiave.nome Then
                iCont += 1
                strProprieta = "R" & iCont.ToString().PadLeft(3, "0")
                strTesto = String.Format("{0}{1}", strTesto, Convert.ToString(ObjectUtils.GetProperty(pr, strProprieta)).PadRight(c.lunghezzaScrivi))
            Else
                strTesto = String.Format("{0}{1}", strTesto, Convert.ToString(pr.ChiaveArticolo).PadRight(c.lunghezzaScrivi))
            End If

        Next


        Return strTesto

    End Function

    Private Function GetProduzionePerImportazione(ByRef Riga As ProdRiga, ByVal appProprietaData As String, ByVal lstElencoProduzioni As List(Of ElencoProduzioni)) As Integer

        Return RitornaProduzione(CStr(Riga.GetType.GetProperty(appProprietaData).GetValue(Riga, Nothing)), lstElencoProduzioni)
    End Function

    Public Function SalvaProduzione(ByVal prodRigaSelected As Global.System.Collections.Generic.List(Of ProdRiga), ByVal prodRigaDeSelected As List(Of ProdRiga)) As Boolean Implements IImportazioneProduzione.SalvaProduzione
        Dim lstProduzioni As New List(Of ElencoProduzioni)

        ' Rows left out are only logged, to both the application log and the user log.
        If Not prodRigaDeSelected Is Nothing Then
            For Each rigadeslezionata As ProdRiga In prodRigaDeSelected
                _loggerApplicazione.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", rigadeslezionata.ChiaveArticolo, rigadeslezionata.IDProduzione))
                _loggerUtente.Info(String.Format("Riga {0} produzione {1} non selezionata per l'importazione.", rigadeslezionata.ChiaveArticolo, rigadeslezionata.IDProduzione))
            Next
        End If

        If prodRigaSelected.Count > 0 Then
            Dim mdc As New ModuliPDFDataContext
            Dim strAppProprieta As String = ""
            Dim str As String
            ' The ByRef strAppProprieta is used below as the name of the ProdRiga property holding
            ' the production date.
            str = mdc.getCampoTraduzione("ProdRiga", Manager.CFGManager.lblData, Manager.CFGManager.LinguaBase, strAppProprieta)

            'recuperiamo il numero di produzione
            If prodRigaSelected(0).IDProduzione Is Nothing Then
                For Each dettaglioProd As ProdRiga In prodRigaSelected
                    ' lstProduzioni starts empty on each call. Rows sharing a date in this batch
                    ' share one ID, while the same date in a later call draws a new counter value.
                    dettaglioProd.IDProduzione = RitornaProduzione(CStr(dettaglioProd.GetType.GetProperty(strAppProprieta).GetValue(dettaglioProd, Nothing)), lstProduzioni)
                    ' Year, month, week and day come from R002 and are stored in R005, R006, R008
                    ' and R009. PelvonixNuovaRigaProduzioneImpl later reads R005 as the year and
                    ' R008 as the week to build serial numbers.
                    dettaglioProd.R005 = Anno(dettaglioProd.R002)
                    dettaglioProd.R006 = Mese(dettaglioProd.R002)
                    dettaglioProd.R008 = Settimana(dettaglioProd.R002)
                    dettaglioProd.R009 = Giorno(dettaglioProd.R002)

                Next

            End If
            Try
                ' A failed import is shown to the user, logged and reported as False. An empty
                ' selection skips all of this and still returns True.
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
    ''' Returns the cached ID for strData's date, or draws one from the "Produzione" counter and
    ''' caches it; the -1 guard keeps the first match. For dates A, A, B, the first row gets a new
    ''' value n, the second reuses n and the third draws another counter value. Matching compares
    ''' whole Date values after CDate, so a time part must match too, and text CDate cannot parse
    ''' throws.
    ''' </summary>
    Private Function RitornaProduzione(ByVal strData As String, ByRef lstProduzioni As List(Of ElencoProduzioni)) As Integer
        Dim intId As Integer = -1

        For Each ep As ElencoProduzioni In lstProduzioni
            If intId = -1 Then
                intId = ep.Uguale(CDate(strData))
            End If
        Next

        If intId = -1 Then
            intId = myDataContext.getContatore("Produzione")

            lstProduzioni.Add(New ElencoProduzioni(strData, intId))

        End If

        Return intId
    End Function

    ''' <summary>
    ''' Writes one fixed-width line per selected row, using a freshly loaded layout rather than
    ''' _lstCampi. An empty selection creates no file and returns True; a layout without a key field
    ''' shows a message and returns False.
    ''' </summary>
    Public Function SalvaProduzione2File(ByVal prodRigaSelected As Global.System.Collections.Generic.List(Of ProdRiga), ByVal fileName As String) As Boolean Implements IImportazioneProduzione.SalvaProduzione2File

        If prodRigaSelected.Count > 0 Then

            Using sw As New StreamWriter(fileName)

                Dim cfgProduzione As ProduzioneCfg
                cfgProduzione = New ProduzioneCfg()


                Dim lstCampi As List(Of ProduzioneCfg.Campo)

                lstCampi = cfgProduzione.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

                Dim primaryKey As ProduzioneCfg.Campo
                If lstCampi.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
                    primaryKey = lstCampi.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
                Else
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                    Return False
                End If

                For Each pr As ProdRiga In prodRigaSelected
                    sw.WriteLine(scriviRigaProduzione(primaryKey, lstCampi, pr))
                Next

            End Using
        End If


        Return True

    End Function

#Region "Impostazioni campi"


    ''' <summary>
    ''' Replaces every TraduzioneCampo row for table ProdRiga in the base language. ChiaveArticolo
    ''' maps to the key field's name, and R001, R002 and so on map to the other fields' names. The
    ''' delete is committed by its own SubmitChanges, so if the inserts then fail, the old
    ''' translations are already gone. A missing key field exits with the Boolean default False; a
    ''' database error shows the message and returns Nothing, which is also False.
    ''' </summary>
    Public Function settaNomeCampi() As Boolean Implements IImportazioneProduzione.settaNomeCampi

        Dim cfgProduzione As ProduzioneCfg
        cfgProduzione = New ProduzioneCfg()

        Dim lstCampi As List(Of ProduzioneCfg.Campo)

        lstCampi = cfgProduzione.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

        Dim chiave As ProduzioneCfg.Campo
        If lstCampi.Exists(AddressOf ProduzioneCfg.isChiaveArticolo) Then
            chiave = lstCampi.Find(AddressOf ProduzioneCfg.isChiaveArticolo)
        Else
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Function
        End If

        Try

            Dim stickerDC As stickerDBDataContext = New stickerDBDataContext()
            Dim q = From ent As TraduzioneCampo In stickerDC.TraduzioneCampo _
                              Where ent.Tabella = "ProdRiga" And ent.Lingua = Manager.CFGManager.LinguaBase _
                              Select ent

            stickerDC.TraduzioneCampo.DeleteAllOnSubmit(q)
            stickerDC.SubmitChanges()

            ''Campo chiave
            Dim tc As TraduzioneCampo = New TraduzioneCampo()
            tc.Campo = "ChiaveArticolo"
            tc.Tabella = "ProdRiga"
            tc.Lingua = Manager.CFGManager.LinguaBase
            tc.Traduzione = chiave.nome

            stickerDC.TraduzioneCampo.InsertOnSubmit(tc)

            Dim iCont As Integer = 0
            For Each c As ProduzioneCfg.Campo In lstCampi
                ' The key field is skipped, so the R numbers match leggiRigaProduzione.
                If c.nome <> chiave.nome Then
                    iCont += 1

                    Dim strRiga As String
                    strRiga = "R" & iCont.ToString().PadLeft(3, "0")

                    Dim t As TraduzioneCampo = New TraduzioneCampo()
                    t.Campo = strRiga
                    t.Tabella = "ProdRiga"
                    t.Lingua = Manager.CFGManager.LinguaBase
                    t.Traduzione = c.nome

                    stickerDC.TraduzioneCampo.InsertOnSubmit(t)
                End If
            Next

            stickerDC.SubmitChanges()
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try

        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.DranetroImportManager_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        Return True

    End Function
#End Region

#Region "Nuova Classe"

    ''' <summary>
    ''' Cache entry that pairs a production date, parsed with CDate, with its production ID for
    ''' RitornaProduzione.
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

            mAnno = CStr(mData.Year)
            mMese = CStr(mData.Month)
            mSettimana = Format(DatePart(DateInterval.WeekOfYear, mData, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays), "")
            mGiorno = CStr(mData.Day)

            mIdProduzione = intIDProduzione

        End Sub

        ''' <summary>
        ''' Returns the stored ID only for an exactly equal Date, and -1 otherwise, the sentinel
        ''' RitornaProduzione tests for.
        ''' </summary>
        Public Function Uguale(ByVal appData As Date) As Integer
            If appData = mData Then
                Return mIdProduzione
            Else
                Return -1
            End If
        End Function

    End Class

#End Region

#Region "Eventi Nuova Classe"


#Region "Eventi Produzione"

    ''' <summary>
    ''' Passes warnings from ProduzioneManager on to this class's own subscribers; the constructor
    ''' wires it up.
    ''' </summary>
    Private Sub gestisciSegnalazioni(ByVal lstSegnalazioni As List(Of String))
        RaiseEvent segnalazioniPresenti(lstSegnalazioni)
    End Sub

    ''' <summary>
    ''' Week number with Monday as the first day, where week 1 is the first week with at least four
    ''' days in the new year. The formatted text is converted to the Integer return type.
    ''' </summary>
    Private Function Settimana(ByVal strData As String) As Integer

        Dim dtaData As Date
        dtaData = CDate(strData)

        Return Format(DatePart(DateInterval.WeekOfYear, dtaData, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays), "")
    End Function

    ''' <summary>
    ''' Anno, Mese and Giorno each parse strData with CDate, so unparsable text throws. Each returns
    ''' its component as text without leading zeros, so month 3 gives "3".
    ''' </summary>
    Private Function Anno(ByVal strData As String) As String
        Return CStr(CDate(strData).Year)
    End Function

    Private Function Mese(ByVal strData As String) As String
        Return CStr(CDate(strData).Month)
    End Function

    Private Function Giorno(ByVal strData As String) As String
        Return CStr(CDate(strData).Day)
    End Function


#End Region

#End Region


#Region "Costruttore"

    ''' <summary>
    ''' Configures log4net from a path relative to the current directory, loads the field layout
    ''' into _lstCampi, and builds the ProduzioneManager with EvdafenArticoloImpl and
    ''' PelvonixNuovaRigaProduzioneImpl. The layout must be loaded here, because GetLstProdRiga
    ''' reads _lstCampi without reloading it.
    ''' </summary>
    Sub New()
        log4net.Config.XmlConfigurator.Configure(New System.IO.FileInfo("configurationFiles/log4Net.config"))

        Dim cfgProduzione As ProduzioneCfg
        cfgProduzione = New ProduzioneCfg()

        _lstCampi = cfgProduzione.caricaParametri(Application.StartupPath & "\" & My.Settings.ProduzioneConfig)

        Dim articolo As IArticolo = Nothing
        Dim nuovaRigaProduzione As INuovaRigaProduzione = Nothing

        articolo = New EvdafenArticoloImpl()
        nuovaRigaProduzione = New PelvonixNuovaRigaProduzioneImpl()

        _produzioneManager = New ProduzioneManager(articolo, nuovaRigaProduzione)

        AddHandler _produzioneManager.segnalazioniPresenti, AddressOf Me.gestisciSegnalazioni

    End Sub
#End Region

End Class
