Imports stickerManager.Manager

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil

    ''' <summary>
    ''' Like the other plants: opens the data contexts, rewrites the PrintPDF mapping, reads the
    ''' fields to fill and the manufacturers. blnReimpostaCampi is not used, as in every plant.
    ''' </summary>
    Public Sub New(ByVal blnReimpostaCampi As Boolean)
        myDataContext = New stickerDBDataContext
        PDFdataContext = New ModuliPDFDataContext

        _SCHEMAELETTRICO = CFGManager.allegatoSchemaElettrici
        _LIBRETTO = CFGManager.allegatoManualeUso
        _EXTRALIBRETTO = CFGManager.allegatiExtraManuali
        _SimboloChili = "kg"
        _SimboloLibbre = "lbs"

        InserisciRecordMappa()
        CampiDaValorizzare = ValutaProprietaPrintPDF()
        ListaSocieta = CaricaListaSocieta()
    End Sub

    ''' <summary>
    ''' The value of a PrintPDF field that the map leaves to computation, or Nothing to keep the
    ''' current one. Sytavio's map fills every role but the plant number and the year, so these are
    ''' recognised by their label (the role), whichever column carries it. Both are row-level
    ''' values, so further pieces of the same article (blnElaboraSoloDettaglio) keep the cloned one.
    ''' </summary>
    Private Function ElaboraSpeciale(ByRef appProdDettaglio As ProdDettaglio, ByVal appCampo As ProprietaCampi, ByVal blnElaboraSoloDettaglio As Boolean) As String
        Try
            Dim valore As String = Nothing
            If Not blnElaboraSoloDettaglio Then
                Select Case appCampo.Descrizione
                    Case CFGManager.lblStabilimento
                        valore = CFGManager.CodStabilimento
                    Case CFGManager.lblAnno
                        valore = Anno(appProdDettaglio)
                End Select
            End If
            Return valore
        Catch ex As Exception
            logger.Error("Errore nell'aggiornamento dati per nuova riga PrintPDF per il campo :" & appCampo.Campo & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_002 & appCampo.Campo, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The production year of the row: the ProdRiga column labelled lblAnno; Nothing when no ProdRiga
    ''' column has that label.
    ''' </summary>
    Private Function Anno(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim campo As String = Nothing
        PDFdataContext.getCampoTraduzione("ProdRiga", CFGManager.lblAnno, CFGManager.LinguaBase, campo)
        If campo Is Nothing Then Return Nothing
        Return getValore(appProdDettaglio.ProdRiga, campo)
    End Function

    ''' <summary>
    ''' The property Campo of objApp as text (Nothing stays Nothing). A missing record (objApp
    ''' Nothing) or property name throws.
    ''' </summary>
    Private Function getValore(ByRef objApp As Object, ByVal Campo As String) As String
        If objApp Is Nothing Then
            Throw New Exception("Recupero delle proprietà dell'oggetto non riuscito perchè l'oggetto manca nel database")
        End If
        Return CType(objApp.GetType().GetProperty(Campo).GetValue(objApp, Nothing), String)
    End Function

    ''' <summary>
    ''' Match for listaArticoli.Find: the article whose key is testChiaveArticolo. The lists come
    ''' from SQL joins on the key, which ignore case, so case is ignored here too.
    ''' </summary>
    Private Function findArticoloInProduzione(ByVal artApp As Articolo) As Boolean
        If artApp Is Nothing Then Return False
        Return String.Equals(testChiaveArticolo, artApp.ChiaveArticolo, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function findEstensioneInProduzione(ByVal estApp As EstensioneArticolo) As Boolean
        If estApp Is Nothing Then Return False
        Return String.Equals(testChiaveArticolo, estApp.ChiaveArticolo, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function TabellaPrintPDF() As String
        Return "PrintPDF"
    End Function

    ''' <summary>
    ''' The article's label template: the Articolo column that the map copies to the template
    ''' (lblModulo) field; "" when the map has none. TraduciInLibbre looks for "R_C" in it.
    ''' </summary>
    Private Function Targa(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim campoModulo As ProprietaCampi = CampiDaValorizzare.Find(Function(p) p.Descrizione = CFGManager.lblModulo AndAlso p.TabellaOrigine = "Articolo")
        If campoModulo Is Nothing Then Return ""
        Return GetValoreProprietaArticolo(appProdDettaglio, campoModulo.CampoOrigine)
    End Function

    ''' <summary>
    ''' The property strProprieta of the row's article, "" when the article is not loaded or the
    ''' value is Nothing. Sets testChiaveArticolo to the row's key, which Elabora also holds there.
    ''' </summary>
    Private Function GetValoreProprietaArticolo(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo
        Dim artApp As Articolo = listaArticoli.Find(AddressOf findArticoloInProduzione)
        If artApp Is Nothing Then Return ""
        Dim valore As String = getValore(artApp, strProprieta)
        If valore Is Nothing Then Return ""
        Return valore
    End Function

End Class
