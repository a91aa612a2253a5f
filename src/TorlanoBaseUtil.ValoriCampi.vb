' Builds the text for each printed PDF field from one production detail record, with one private
' function per field. Most functions pass a property code such as "A020" or "R005" to a lookup
' helper. The helper picks the article, article extension, production row or detail object, reads
' that named property by reflection through getValore, and returns an empty string when the object
' or value is missing. Article and extension lookups hand their key to List.Find through the
' shared testChiaveArticolo field, so two lookups on one instance must not overlap. Date functions
' turn the row's year and week codes into production, registration and expiry dates. The
' constructor loads the mapping record, the fields to fill, the company list and the translation
' helper, in that order.
Imports System.IO
Imports System.Data.SqlClient
Imports stickerManager.Manager
Imports System.Data.Common
Imports System.Web.HttpUtility
Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil

#Region "Attributes"

    ''' <summary>
    ''' This context is passed to the translation helper in the constructor; as a field initializer
    ''' it already exists when the constructor body runs.
    ''' </summary>
    Private myDataContext As New stickerDBDataContext
    Private PDFdataContext As New ModuliPDFDataContext

    ''' <summary>
    ''' Attachment names are read from CFGManager once, when each instance is created.
    ''' </summary>
    Private _SCHEMAELETTRICO As String = CFGManager.allegatoSchemaElettrici
    Private _LIBRETTO As String = CFGManager.allegatoManualeUso
    Private _EXTRALIBRETTO As String = CFGManager.allegatiExtraManuali
    ''' <summary>
    ''' Weight unit symbols for kilograms and pounds.
    ''' </summary>
    Private _SimboloChili As String = "kg"
    Private _SimboloLibbre As String = "lbs"

#End Region 'Attributes

#Region "Routine private"


#Region "Gestione tabella DorsabexBaseUtil_map"

    ''' <summary>
    ''' Predicate for listaArticoli.Find that matches an article whose key equals
    ''' testChiaveArticolo, ignoring case. The caller must set that field before the search, and a
    ''' Nothing entry never matches.
    ''' </summary>
    Private Function findArticoloInProduzione(ByVal artApp As Articolo) As Boolean
        If artApp Is Nothing Then Return False

        Return testChiaveArticolo.ToUpper = artApp.ChiaveArticolo.ToUpper
    End Function

    ''' <summary>
    ''' Same rule as findArticoloInProduzione, applied to the extension list.
    ''' </summary>
    Private Function findEstensioneInProduzione(ByVal estApp As EstensioneArticolo) As Boolean
        If estApp Is Nothing Then Return False

        Return testChiaveArticolo.ToUpper = estApp.ChiaveArticolo.ToUpper
    End Function

#End Region 'Gestione tabella DorsabexBaseUtil_map

#End Region 'Routine private

#Region "Stampa PDF"

    ''' <summary>
    ''' Maps the producer code to a bin marker: "IT" gives "V", an empty code gives "", and any
    ''' other code, for example "DE", gives "K".
    ''' </summary>
    Private Function Cestino(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim CodiceProduttoreStr As String

        CodiceProduttoreStr = CodiceProduttore(appProdDettaglio)

        Select Case CodiceProduttoreStr
            Case "IT"
                Return "V"
            Case ""
                Return ""
            Case Else
                Return "K"
        End Select
    End Function

    Private Function Magazzino(ByRef appProdDettaglio As ProdDettaglio) As String

        Return GetValoreProprietaArticolo(appProdDettaglio, "A020")

    End Function
    ''' <summary>
    ''' Finds the article whose key matches the detail's row key, then reads the property named by
    ''' strProprieta. An unknown article or a Nothing value gives "".
    ''' </summary>
    Private Function GetValoreProprietaArticolo(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        ' The key must be stored before Find runs, because findArticoloInProduzione reads it from
        ' this field and not from a parameter.
        testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo
        Dim artApp As Articolo = listaArticoli.Find(AddressOf findArticoloInProduzione)

        If artApp Is Nothing Then Return ""

        Dim RetVal As String = getValore(artApp, strProprieta)
        If RetVal IsNot Nothing Then
            Return RetVal
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Works like GetValoreProprietaArticolo but searches listaEstensione, using the same shared
    ''' key field.
    ''' </summary>
    Private Function GetValoreProprietaEstensione(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo
        Dim estApp As EstensioneArticolo = listaEstensione.Find(AddressOf findEstensioneInProduzione)

        If estApp Is Nothing Then Return ""

        Dim RetVal As String = getValore(estApp, strProprieta)
        If RetVal IsNot Nothing Then
            Return RetVal
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Needs no search, because the row hangs directly off the detail; a detail with no row gives
    ''' "".
    ''' </summary>
    Private Function GetValoreProprietaRiga(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        Dim RigaApp As ProdRiga = appProdDettaglio.ProdRiga

        If RigaApp Is Nothing Then Return ""

        Dim RetVal As String = getValore(RigaApp, strProprieta)
        If RetVal IsNot Nothing Then
            Return RetVal
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Reads the property straight from the detail itself; a Nothing detail gives "".
    ''' </summary>
    Private Function GetValoreProprietaDettaglio(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        If appProdDettaglio Is Nothing Then Return ""

        Dim RetVal As String = getValore(appProdDettaglio, strProprieta)
        If RetVal IsNot Nothing Then
            Return RetVal
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Reads a public property by name through reflection and converts its value to String. A name
    ''' with no matching public property makes GetProperty return Nothing, so the call then fails.
    ''' </summary>
    Private Function getValore(ByRef objApp As Object, ByVal Campo As String) As String
        If objApp Is Nothing Then
            Throw New Exception("Recupero delle proprietà dell'oggetto non riuscito perchè l'oggetto manca nel database")
        End If

        Return CType(objApp.GetType().GetProperty(Campo).GetValue(objApp, Nothing), String)
    End Function


    ''' <summary>
    ''' Name of the table that holds the PDF print definitions.
    ''' </summary>
    Private Function TabellaPrintPDF() As String
        Return "PrintPDF"
    End Function

    ''' <summary>
    ''' Keeps at most four characters of A001: "ABCDEF" gives "ABCD", while "AB" is returned
    ''' unchanged.
    ''' </summary>
    Private Function CodiceStabilimento(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim retVal As String = GetValoreProprietaArticolo(appProdDettaglio, "A001")
        If retVal.Length > 4 Then
            Return retVal.Substring(0, 4)
        Else
            Return retVal
        End If
    End Function

    ''' <summary>
    ''' Ignores the detail and always returns the configured plant code.
    ''' </summary>
    Private Function NumeroStabilimento(ByRef appProdDettaglio As ProdDettaglio) As String

        Return Manager.CFGManager.CodStabilimento
    End Function

    Private Function OrdineInterno(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Trim(GetValoreProprietaRiga(appProdDettaglio, "R005"))
    End Function
    ''' <summary>
    ''' Wraps the trimmed R005 value in asterisks, so " 123 " becomes "*123*".
    ''' </summary>
    Private Function BarreOrdineInterno(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & OrdineInterno(appProdDettaglio) & "*"
    End Function
    ''' <summary>
    ''' Note2InModulo and Note2NoModulo are complementary: for one detail exactly one of them
    ''' returns the A022 note, and the other returns "". The note moves out of the form only when
    ''' the detail is flagged "GIAPPONESE" and its plate is "N_A2".
    ''' </summary>
    Private Function Note2InModulo(ByRef appProdDettaglio As ProdDettaglio) As String
        If getGiapponese(appProdDettaglio, True) = "GIAPPONESE" AndAlso Targa(appProdDettaglio) = "N_A2" Then
            Return ""
        Else
            Return Note2(appProdDettaglio)
        End If
    End Function
    Private Function Note2NoModulo(ByRef appProdDettaglio As ProdDettaglio) As String
        If getGiapponese(appProdDettaglio, True) = "GIAPPONESE" AndAlso Targa(appProdDettaglio) = "N_A2" Then
            Return Note2(appProdDettaglio)
        Else
            Return ""
        End If
    End Function
    Private Function Note2(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A022")
    End Function

    Private Function Volt(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A033")
    End Function
    Private Function Potenza(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A034")
    End Function
    Private Function Hz(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A016")
    End Function
    ''' <summary>
    ''' With A033 set to "230", the result is "V~ 230"; HzUM builds "Hz 50" in the same way.
    ''' </summary>
    Private Function VoltUM(ByRef appProdDettaglio As ProdDettaglio) As String
        Return UM_Volt() & " " & Volt(appProdDettaglio)
    End Function
    Private Function UM_Volt() As String
        Return "V~"
    End Function
    Private Function UM_Potenza(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A017")
    End Function
    Private Function HzUM(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "Hz " & Hz(appProdDettaglio)
    End Function
    ''' <summary>
    ''' Ignores the detail and formats the current clock time, so reprinting on another day changes
    ''' the value.
    ''' </summary>
    Private Function DataAttuale(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Format(Now, "dd/MM/yy")
    End Function
    ''' <summary>
    ''' Converts the row's DataIns value to text in getValore, parses it back with CDate and
    ''' reformats it as dd/MM/yyyy.
    ''' </summary>
    Private Function DataDiStampa(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Format(CDate(GetValoreProprietaRiga(appProdDettaglio, "DataIns")), "dd/MM/yyyy")
    End Function

    ''' <summary>
    ''' Stores the builder code in testCodiceSocieta before ListaSocieta.Find runs with findSocieta.
    ''' No matching company gives "".
    ''' </summary>
    Private Function DescrizioneCostruttore(ByRef appProdDettaglio As ProdDettaglio) As String

        testCodiceSocieta = CodiceCostruttore(appProdDettaglio)
        Dim socApp As Societa = ListaSocieta.Find(AddressOf findSocieta)

        If socApp Is Nothing Then Return ""

        Return socApp.Descrizione
    End Function

    ''' <summary>
    ''' Adds the production week count to January 1 and keeps the month number. Year "2023" with
    ''' week "10" lands on 12 March, giving "3-2023", with no leading zero on the month.
    ''' </summary>
    Private Function AnnoImmatricolazione(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim anno As String = AnnoDiProduzione(appProdDettaglio)
        Dim settimana As String = SettimanaDiProduzione(appProdDettaglio)
        Return DatePart(DateInterval.Month, DateAdd(DateInterval.WeekOfYear, CDbl(settimana), CDate(anno & "-01-01")), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) & "-" & anno
    End Function
    ''' <summary>
    ''' Returns the path of the Inmetro_Ncc.png image in the configured image folder only when A051
    ''' is not empty; otherwise it returns "" and no image is placed.
    ''' </summary>
    Private Function Immagine_Inmetro_Ncc(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim retVal As String
        retVal = GetValoreProprietaArticolo(appProdDettaglio, "A051")
        If retVal.Length > 0 Then
            Return Path.Combine(Manager.CFGManager.PathFileImmagine, "Inmetro_Ncc.png")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' For the Forni, Cottura and Svizzera plants the A048 value is prefixed with "/ ", so "1500"
    ''' prints as "/ 1500"; PowerOpt applies the same rule to A106.
    ''' </summary>
    Private Function GCPower(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim stabilimentoCorrente As TipoStabilimento = Stabilimento()

        Select Case stabilimentoCorrente
            Case TipoStabilimento.Forni, TipoStabilimento.Cottura, TipoStabilimento.Svizzera
                Return "/ " & GetValoreProprietaArticolo(appProdDettaglio, "A048")
            Case Else
                Return GetValoreProprietaArticolo(appProdDettaglio, "A048")

        End Select
    End Function

    Private Function PowerOpt(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim stabilimentoCorrente As TipoStabilimento = Stabilimento()

        Select Case stabilimentoCorrente
            Case TipoStabilimento.Forni, TipoStabilimento.Cottura, TipoStabilimento.Svizzera
                Return "/ " & GetValoreProprietaArticolo(appProdDettaglio, "A106")
            Case Else
                Return GetValoreProprietaArticolo(appProdDettaglio, "A106")

        End Select
    End Function


    ''' <summary>
    ''' D005 is read from the detail object itself, not from its article or row.
    ''' </summary>
    Private Function ConfermaOrdine(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaDettaglio(appProdDettaglio, "D005")
    End Function
    Private Function BarreConfermaOrdine(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & ConfermaOrdine(appProdDettaglio) & "*"
    End Function

    ''' <summary>
    ''' Unlike its neighbours, this reads column A049 directly from an open data reader instead of
    ''' from the detail object.
    ''' </summary>
    Private Function Ampere(ByRef rsRiga As DbDataReader) As String
        Return CStr(rsRiga("A049"))
    End Function

    ''' <summary>
    ''' Reads R005 as a week number. From week 52 on, the next two-digit year is used, so in 2024
    ''' week 52 gives "25" and week 10 gives "24".
    ''' </summary>
    Private Function AnnoDiStampa(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim settimanaArticolo As String = GetValoreProprietaRiga(appProdDettaglio, "R005")

        If CInt(ConvertiNumero(settimanaArticolo)) >= 52 Then
            Return CStr(CInt(Format(Now, "yy")) + 1)
        Else
            Return Format(Now, "yy")
        End If
    End Function

    Private Function GCPowerA(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A052")
    End Function
    Private Function CurrentConsumption(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A084")
    End Function
    ''' <summary>
    ''' Returns the CE character only when the A055 certification text contains the CE code;
    ''' otherwise it returns "".
    ''' </summary>
    Private Function CertificazioneCE(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strCertificazionePresente As String = Certificazioni(appProdDettaglio)
        If strCertificazionePresente.IndexOf(CodificaCarattereCE()) <> -1 Then
            Return CarattereCE()
        Else
            Return ""
        End If
    End Function
    Private Function Certificazioni(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A055")
    End Function
    ''' <summary>
    ''' Splits A055 on semicolons, trims each entry and concatenates the character of each
    ''' Certificazione, so "CE; UL" yields the two symbols in order.
    ''' </summary>
    Private Function CertificazioniCodificate(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim arrCertificazioni() As String
        Dim retCertificazioni As String = ""
        Dim appCertificazioni As String = Certificazioni(appProdDettaglio)
        arrCertificazioni = appCertificazioni.Split(";"c)
        Dim i As Integer

        For i = 0 To arrCertificazioni.Count - 1
            retCertificazioni = retCertificazioni & New Certificazione(arrCertificazioni(i).Trim).Carattere
        Next

        ' For the Forni, Cottura and Svizzera plants the CE character is removed from the combined
        ' string.
        Select Case Stabilimento()
            Case TipoStabilimento.Forni, TipoStabilimento.Cottura, TipoStabilimento.Svizzera
                Return retCertificazioni.Replace(CarattereCE(), "")

            Case Else
                Return retCertificazioni
        End Select
    End Function
    ''' <summary>
    ''' Turns the production year and week into a date counted in whole weeks from January 1.
    ''' </summary>
    Private Function DataDiProduzione(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim anno As String = AnnoDiProduzione(appProdDettaglio)
        Dim retVal As Date
        Dim NumeroSettimane As Integer

        ' With Monday as the first day and the first full week as week 1, a value above 50 is read
        ' as January 1 still belonging to the previous year's last week.
        NumeroSettimane = DatePart(DateInterval.WeekOfYear, CDate(anno & "-01-01"), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFullWeek)
        'Se l'anno ha settimana 53 allora prendo non considero quella della settimana 1, ma prendo la data in base al giorno riferito al numero settimana 53
        If NumeroSettimane > 50 Then
            Dim dataTemp As Date
            Dim strSettimana As String = SettimanaDiProduzione(appProdDettaglio)
            dataTemp = CDate(Format(DateAdd(DateInterval.WeekOfYear, ConvertiNumero(CStr(CDbl(strSettimana) - 1)), CDate(anno & "-01-01")), "dd/MM/yy"))
            ' Shifts the date forward to the next Monday. For 2023 (January 1 is a Sunday, weekday
            ' 7), week 10 gives 5 March plus 1 day, returning "06/03/23".
            retVal = DateAdd(DateInterval.DayOfYear, (8 - DatePart(DateInterval.Weekday, CDate(anno & "-01-01"), FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)), dataTemp)
            Return Format(retVal, "dd/MM/yy")
        Else
            ' When January 1 already lies in week 1, the date is January 1 plus (week - 1) weeks.
            ' For 2024, week 10 gives 4 March, returned in the current culture's default date
            ' text.
            retVal = CDate(Format(DateAdd(DateInterval.WeekOfYear, ConvertiNumero(SettimanaDiProduzione(appProdDettaglio)) - 1, CDate(anno & "-01-01")), "dd/MM/yy"))
            Return CStr(retVal)
        End If
    End Function
    Private Function MeseAnnoProduzione(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Format(CDate(DataDiProduzione(appProdDettaglio)), "MM-yyyy")
    End Function
    ''' <summary>
    ''' Adds five years to the production date, so March 2023 becomes "03-2028".
    ''' </summary>
    Private Function MeseAnnoProduzioneExpiry(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Format(CDate(DataDiProduzione(appProdDettaglio)).AddYears(5), "MM-yyyy")
    End Function
    ''' <summary>
    ''' Ignores the detail and always returns the WEEE recycling certification character.
    ''' </summary>
    Private Function CestinoWEEE(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appCertificazioni As New Certificazione(Certificazione.TipoCertificazione.RECYWEEE)
        Return appCertificazioni.Carattere
    End Function
    ''' <summary>
    ''' Keeps the last two characters of R004 and puts the current century in front of them: in
    ''' 2024, both "23" and "2023" become "2023".
    ''' </summary>
    Private Function AnnoDiProduzione(ByRef appProdDettaglio As ProdDettaglio) As String

        Dim RetActual As String = GetValoreProprietaRiga(appProdDettaglio, "R004")
        RetActual = Left(Format(Now, "yyyy"), 2) & Right(RetActual, 2)
        Return RetActual

    End Function
    ''' <summary>
    ''' Pads the R005 week to two digits, so "7" becomes "07"; non-numeric text makes CInt throw.
    ''' </summary>
    Private Function SettimanaDiProduzione(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim RetActual As String = GetValoreProprietaRiga(appProdDettaglio, "R005")
        RetActual = Format(CInt(RetActual), "00")
        Return RetActual
    End Function


#End Region 'Stampa PDF
#Region "Inizializzazione"

#End Region
#Region "Delimitatore"


#End Region 'Delimitatore
#Region "Multilingua"



#End Region 'Multilingua

#Region "Fase di inizializzazione"


    ''' <summary>
    ''' Runs the setup in order: first the mapping record, then the list of fields the print must
    ''' fill, then the company list, and finally the translation helper, built on myDataContext with
    ''' the current delimiter.
    ''' </summary>
    Public Sub New(ByVal blnReimpostaCampi As Boolean)
        InserisciRecordMappa()
        CampiDaValorizzare = ValutaProprietaPrintPDF()
        ListaSocieta = CaricaListaSocieta()
        appTraduzioniLingue = New TraduzioneLingue(myDataContext, getDelimitatore())
    End Sub


#End Region 'Fase di inizializzazione
#Region "Calcolo"

#End Region 'Calcolo

End Class
