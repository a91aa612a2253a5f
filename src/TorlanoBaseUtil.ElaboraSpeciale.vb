' Turns the special, code-numbered label fields of a product detail into the text that gets
' printed. ElaboraSpeciale is the entry point: it picks a helper by field code. Each helper reads
' raw values through GetValoreProprietaArticolo, GetValoreProprietaRiga or
' GetValoreProprietaDettaglio (article, order row and detail), then formats them with unit
' prefixes, fixed-width padding, character spacing or asterisk wrapping for the barcode variants.
' Many helpers are built on others, so changing a base reader such as CodiceArticolo, Codice3nr or
' Marchi changes every composite field above it. Language-dependent output hinges on getCoreano
' and getGiapponese, and the manufacturer name comes from Manager.CFGManager.
Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil

    ''' <summary>
    ''' Maps one field code to its printed value. Codes that no Case lists fall through the Select
    ''' and yield Nothing. When blnElaboraSoloDettaglio is True, only P055, P059 and P060 are
    ''' computed and every other listed code also yields Nothing. Those three are the cases that
    ''' carry the detail serial D004: MatricolaBarCode reads it directly, and CodiceMagazzino
    ''' appends it through Matricola. Any exception is logged with the field code, shown in a
    ''' message box and turned into a Nothing result instead of being rethrown.
    ''' </summary>
    Private Function ElaboraSpeciale(ByRef appProdDettaglio As ProdDettaglio, ByVal appCampo As ProprietaCampi, ByVal blnElaboraSoloDettaglio As Boolean) As String
        Try
            Dim strValore As String = Nothing
            Select Case appCampo.Campo
                Case "P001"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.HzUM(appProdDettaglio)
                    End If
                Case "P003"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.PotenzaUM(appProdDettaglio)
                    End If
                Case "P007"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.VoltUM(appProdDettaglio)
                    End If
                Case "P015"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.QuantitaRefrigerante(appProdDettaglio)
                    End If
                Case "P016"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.PressioneMinima(appProdDettaglio)
                    End If
                Case "P017"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.PressioneMassima(appProdDettaglio)
                    End If
                Case "P020"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Corrente_UM(appProdDettaglio)
                    End If
                Case "P022"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Note2InModulo(appProdDettaglio)
                    End If
                Case "P040"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Targa(appProdDettaglio)
                    End If
                Case "P041"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.NumeroStabilimento(appProdDettaglio)
                    End If
                Case "P050"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.CodiceArticolo_Len6(appProdDettaglio)
                    End If
                Case "P051"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Codice3nr(appProdDettaglio)
                    End If
                Case "P052"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.CodiceArticoloEStabilimento(appProdDettaglio)
                    End If
                Case "P054"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Codice3nrBarCode(appProdDettaglio)
                    End If

                ' P055 has no blnElaboraSoloDettaglio gate, so it is produced in both modes; P059
                ' and P060 below behave the same way.
                Case "P055"
                    strValore = Me.MatricolaBarCode(appProdDettaglio)
                Case "P056"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.NumeroOrdineBarCode(appProdDettaglio)
                    End If
                Case "P058"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.MarchioCE(appProdDettaglio)
                    End If
                Case "P059"
                    strValore = Me.CodiceMagazzino(appProdDettaglio)
                Case "P060"
                    strValore = Me.CodiceMagazzinoBarCode(appProdDettaglio)
                Case "P061"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.VoltHZ(appProdDettaglio)
                    End If
                Case "P062"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.AnnoDiStampa(appProdDettaglio)
                    End If
                Case "P063"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.TypeModel(appProdDettaglio)
                    End If
                Case "P064"
                    If blnElaboraSoloDettaglio = False Then
                        ' Caption fields pass a label key to LBL_TESTO. P069 and P075 both resolve
                        ' LBL_POTENZA, so they print the same caption.
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_CODICE", Nothing)
                    End If
                Case "P065"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_MODELLO", Nothing)
                    End If
                Case "P066"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_MATRICOLA", Nothing)
                    End If
                Case "P067"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_TIPO", Nothing)
                    End If
                Case "P068"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_TENSIONE", Nothing)
                    End If
                Case "P069"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_POTENZA", Nothing)
                    End If
                Case "P070"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_FREQUENZA", Nothing)
                    End If
                Case "P071"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_CORRENTE", Nothing)
                    End If
                Case "P072"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_PRESSIONE", Nothing)
                    End If
                Case "P073"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_REFRIGERANTE", Nothing)
                    End If
                Case "P074"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_CALDAIA", Nothing)
                    End If
                Case "P075"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_POTENZA", Nothing)
                    End If
                Case "P076"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_TABPRESSIONE", Nothing)
                    End If
                Case "P077"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_TABCAPACITA", Nothing)
                    End If
                Case "P078"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_CAFFE", Nothing)
                    End If
                Case "P079"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_SOLUBILE", Nothing)
                    End If
                Case "P080"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_VAPORE", Nothing)
                    End If
                Case "P081"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Marchio_Breve(appProdDettaglio)
                    End If
                Case "P082"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Marchio_Lungo(appProdDettaglio)
                    End If
                Case "P083"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.CodiceArticoloEStabilimentoABarre(appProdDettaglio)
                    End If
                Case "P084"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.RagioneSociale(appProdDettaglio)
                    End If
                Case "P087"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.DescrizioneProduttore(appProdDettaglio)
                    End If
                Case "P088"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Cestino(appProdDettaglio)
                    End If
                Case "P089"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Magazzino(appProdDettaglio)
                    End If
                Case "P090"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.DataDiProduzione(appProdDettaglio)
                    End If
                Case "P094"
                    If blnElaboraSoloDettaglio = False Then
                        ' UM_Volt is the one helper here called without the detail argument.
                        strValore = Me.UM_Volt()
                    End If
                Case "P095"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.UM_Potenza(appProdDettaglio)
                    End If
                Case "P096"
                    If blnElaboraSoloDettaglio = False Then
                        ' P096, P097 and P102 return fixed literals whatever the product is.
                        strValore = "W"
                    End If
                Case "P097"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = "Hz"
                    End If
                Case "P098"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_COMPRESSORE", Nothing)
                    End If
                Case "P099"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_POTENZA_RISCALDAMENTO", Nothing)
                    End If
                Case "P100"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_CAPACITA_COMPRESSORE", Nothing)
                    End If
                Case "P101"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(appProdDettaglio, "LBL_PRESSIONE_COMPRESSORE", Nothing)
                    End If
                Case "P102"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = "F"
                    End If
                Case "P103"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = TestoRefrigerante(appProdDettaglio)
                    End If
                Case "P104"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Codice3nr_NO_VW(appProdDettaglio)
                    End If
                Case "P105"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Corrente(appProdDettaglio)
                    End If
                Case "P106"
                    If blnElaboraSoloDettaglio = False Then
                        ' P106 to P110 use the four-argument LBL_TESTO overload. They pass the
                        ' result of getGiapponese(..., False) rather than the detail itself, so
                        ' their captions follow what getGiapponese returns.
                        strValore = Me.LBL_TESTO(Me.getGiapponese(appProdDettaglio, False), Nothing, "LBL_TIPOREFRIGERANTE", Nothing)
                    End If
                Case "P107"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(Me.getGiapponese(appProdDettaglio, False), Nothing, "LBL_PRESSIONE_MINIMA", Nothing)
                    End If
                Case "P108"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(Me.getGiapponese(appProdDettaglio, False), Nothing, "LBL_PRESSIONE_MASSIMA", Nothing)
                    End If
                Case "P109"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(Me.getGiapponese(appProdDettaglio, False), Nothing, "LBL_MAX", Nothing)
                    End If
                Case "P110"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_TESTO(Me.getGiapponese(appProdDettaglio, False), Nothing, "LBL_SELECTED", Nothing)
                    End If
                Case "P111"
                    If blnElaboraSoloDettaglio = False Then
                        ' P111 and P112 call MinimaPressione and MassimaPressione. These are
                        ' separate helpers from PressioneMinima and PressioneMassima, used by P016
                        ' and P017.
                        strValore = Me.MinimaPressione(appProdDettaglio)
                    End If
                Case "P112"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.MassimaPressione(appProdDettaglio)
                    End If
                Case "P113"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Note2NoModulo(appProdDettaglio)
                    End If
                Case "P114"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.CodiceArticolo_Len6BarCode(appProdDettaglio)
                    End If
                Case "P115"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.Immagine_Inmetro_Ncc(appProdDettaglio)
                    End If
                Case "P116"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_NOTE1(appProdDettaglio)
                    End If
                Case "P117"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_NOTE2(appProdDettaglio)
                    End If
                Case "P118"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_PressioneMassimaEMinima(appProdDettaglio)
                    End If
                Case "P119"
                    If blnElaboraSoloDettaglio = False Then
                        strValore = Me.LBL_RagioneSociale(appProdDettaglio)
                    End If
            End Select
            ' strValore starts as Nothing, so gated or unknown codes return Nothing, not an empty
            ' string.
            Return strValore
        Catch ex As Exception
            ' The log keeps both the field code and the exception message. The user box below
            ' shows only a localized text plus the code.
            logger.Error("Errore nell'aggiornamento dati per nuova riga PrintPDF per il campo :" & appCampo.Campo & vbNewLine & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_002 & appCampo.Campo, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Yields an empty string when getCoreano(..., True) returns an empty string. Otherwise it
    ''' resolves the LBL_NOTE1 caption, passing getCoreano(..., False) as the first LBL_TESTO
    ''' argument.
    ''' </summary>
    Private Function LBL_NOTE1(ByRef appProdDettaglio As ProdDettaglio) As String
        If Me.getCoreano(appProdDettaglio, True) = "" Then
            Return ""
        Else
            Return LBL_TESTO(Me.getCoreano(appProdDettaglio, False), Nothing, "LBL_NOTE1", Nothing)
        End If
    End Function

    ''' <summary>
    ''' Always returns an empty string, so P117 never prints text.
    ''' </summary>
    Private Function LBL_NOTE2(ByRef appProdDettaglio As ProdDettaglio) As String
        Return ""
    End Function

    ''' <summary>
    ''' Gated the opposite way from PressioneMinima and PressioneMassima: this returns text only
    ''' when getCoreano(..., True) is non-empty. For a given detail, the pressures therefore print
    ''' either through P118 or through P016/P017, never both. Example with A014 = "0.5" and A015 =
    ''' "3.0": "MPa " + min caption + " 0.5   " + max caption + "3.0". There are three spaces before
    ''' the max caption and none between it and its value.
    ''' </summary>
    Private Function LBL_PressioneMassimaEMinima(ByRef appProdDettaglio As ProdDettaglio) As String
        If Me.getCoreano(appProdDettaglio, True) = "" Then
            Return ""
        Else
            Return "MPa " _
            & Me.LBL_TESTO(appProdDettaglio, "LBL_PRESSIONEMINIMA", "/") _
            & " " & Me.PrsMinima(appProdDettaglio) & "   " _
            & Me.LBL_TESTO(appProdDettaglio, "LBL_PRESSIONEMASSIMA", "/") _
            & Me.PrsMassima(appProdDettaglio)
        End If
    End Function

    ''' <summary>
    ''' Same gating as LBL_NOTE1, but passes an empty string rather than Nothing as the second
    ''' LBL_TESTO argument.
    ''' </summary>
    Private Function LBL_RagioneSociale(ByRef appProdDettaglio As ProdDettaglio) As String
        If Me.getCoreano(appProdDettaglio, True) = "" Then
            Return ""
        Else
            Return LBL_TESTO(Me.getCoreano(appProdDettaglio, False), "", "LBL_PRERAGIONESOCIALE", Nothing)
        End If
    End Function

    ''' <summary>
    ''' Reads the article property by its name "ArticoloPadre" rather than by a coded key.
    ''' </summary>
    Private Function ArticoloPadre(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "ArticoloPadre")
    End Function

    ''' <summary>
    ''' Constant two-character prefix that CodiceArticoloEStabilimento puts in front of the
    ''' eight-character article code.
    ''' </summary>
    Private Function RitornaCodiceFarm() As String
        Return "9F"
    End Function

    ''' <summary>
    ''' Order number taken from the row property R002.
    ''' </summary>
    Private Function NumeroOrdine(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaRiga(appProdDettaglio, "R002")
    End Function

    ''' <summary>
    ''' Wraps the order number in asterisks; an empty number still yields "**".
    ''' </summary>
    Private Function NumeroOrdineBarCode(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & Me.NumeroOrdine(appProdDettaglio) & "*"
    End Function

    ''' <summary>
    ''' Truncates to the first six characters, e.g. "ABCDEFGH" becomes "ABCDEF". Shorter codes are
    ''' returned unchanged, with no padding.
    ''' </summary>
    Private Function CodiceArticolo_Len6(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appCod As String
        appCod = Me.CodiceArticolo(appProdDettaglio)
        If Len(appCod) >= 6 Then
            appCod = appCod.Substring(0, 6)
        End If
        Return appCod
    End Function

    ''' <summary>
    ''' Encodes the six-character cut of the article code that P050 prints.
    ''' </summary>
    Private Function CodiceArticolo_Len6BarCode(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & Me.CodiceArticolo_Len6(appProdDettaglio) & "*"
    End Function

    ''' <summary>
    ''' Article key stored on the order row. CodiceArticolo_Len6, Codice3nr (as a fallback) and
    ''' CodiceArticoloEStabilimento all start from it.
    ''' </summary>
    Private Function CodiceArticolo(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaRiga(appProdDettaglio, "ChiaveArticolo")
    End Function

    ''' <summary>
    ''' Prefers the article property A002. When A002 is Nothing or empty, it falls back to the row's
    ''' ChiaveArticolo, so P051, P054 and P104 still print a code for articles without A002.
    ''' </summary>
    Private Function Codice3nr(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strCodArt As String
        strCodArt = GetValoreProprietaArticolo(appProdDettaglio, "A002")
        If strCodArt Is Nothing OrElse strCodArt.Length = 0 Then
            strCodArt = Me.CodiceArticolo(appProdDettaglio)
        End If
        Return strCodArt
    End Function

    ''' <summary>
    ''' Drops a single leading "V" or "W" from Codice3nr. For example, "V123456" becomes "123456"
    ''' and "WV12" becomes "V12", since only the first character is checked. The comparison is
    ''' case-sensitive.
    ''' </summary>
    Private Function Codice3nr_NO_VW(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strCodArt As String
        strCodArt = Me.Codice3nr(appProdDettaglio)
        If strCodArt.Substring(0, 1) = "V" Or strCodArt.Substring(0, 1) = "W" Then
            strCodArt = strCodArt.Substring(1, strCodArt.Length - 1)
        End If
        Return strCodArt
    End Function

    ''' <summary>
    ''' Barcode form of Codice3nr, fallback included.
    ''' </summary>
    Private Function Codice3nrBarCode(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & Me.Codice3nr(appProdDettaglio) & "*"
    End Function

    ''' <summary>
    ''' Serial number from the detail property D004. It is the per-piece value that CodiceMagazzino
    ''' appends.
    ''' </summary>
    Private Function Matricola(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaDettaglio(appProdDettaglio, "D004")
    End Function

    ''' <summary>
    ''' Reads D004 directly, exactly as Matricola does, and wraps it in asterisks.
    ''' </summary>
    Private Function MatricolaBarCode(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & (GetValoreProprietaDettaglio(appProdDettaglio, "D004")) & "*"
    End Function

    ''' <summary>
    ''' Article property A011, holding the marks of the article as one string.
    ''' </summary>
    Private Function Marchi_Tutti(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A011")
    End Function

    ''' <summary>
    ''' Passes the A011 value through unchanged. MarchioCE and Marchio both read the marks through
    ''' here.
    ''' </summary>
    Private Function Marchi(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strMarchio As String
        strMarchio = Marchi_Tutti(appProdDettaglio)

        Return strMarchio
    End Function

    ''' <summary>
    ''' Returns CarattereCE when it occurs anywhere in the marks string, otherwise an empty string.
    ''' P058 therefore prints either that one value or nothing.
    ''' </summary>
    Private Function MarchioCE(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strMarchio As String
        strMarchio = Me.Marchi(appProdDettaglio)
        If strMarchio.IndexOf(Me.CarattereCE) >= 0 Then
            Return Me.CarattereCE
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Joins the ten-character article/plant code with the serial. For example, article "12345" and
    ''' serial "A77" give "9F00012345A77".
    ''' </summary>
    Private Function CodiceMagazzino(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Me.CodiceArticoloEStabilimento(appProdDettaglio) & Me.Matricola(appProdDettaglio)
    End Function

    ''' <summary>
    ''' Barcode form of CodiceMagazzino. Because of the serial, it differs for every detail of the
    ''' same article.
    ''' </summary>
    Private Function CodiceMagazzinoBarCode(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & Me.CodiceMagazzino(appProdDettaglio) & "*"
    End Function

    ''' <summary>
    ''' Joins both values with units, e.g. "230" and "50" give "230V - 50Hz". The units are added
    ''' even when the values are empty, leaving "V - Hz".
    ''' </summary>
    Private Function VoltHZ(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Me.Volt(appProdDettaglio) & "V - " & Me.Hz(appProdDettaglio) & "Hz"
    End Function

    ''' <summary>
    ''' Puts the unit first, "W 1500". Unlike QuantitaRefrigerante and Corrente_UM, the prefix is
    ''' added even when the power is empty.
    ''' </summary>
    Private Function PotenzaUM(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "W " & Me.Potenza(appProdDettaglio)
    End Function

    ''' <summary>
    ''' Joins A009 and A003 with a single space; the space remains when either part is empty.
    ''' </summary>
    Private Function TypeModel(ByRef appProdDettaglio As ProdDettaglio) As String
        Return Me.Type(appProdDettaglio) & " " & Me.Model(appProdDettaglio)
    End Function
    Private Function [Type](ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A009")
    End Function
    Private Function Model(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A003")
    End Function
    ''' <summary>
    ''' Marchio_Breve and Marchio_Lungo split the spaceless mark by length and by
    ''' DividiMarchioComunque. For any non-empty mark, exactly one of P081 or P082 prints it and the
    ''' other gets an empty string. Nothing is turned into an empty string first, so the Length test
    ''' cannot fail.
    ''' </summary>
    Private Function Marchio_Breve(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appMarchio As String
        appMarchio = Me.Marchio(appProdDettaglio)
        If appMarchio Is Nothing Then
            appMarchio = ""
        End If
        ' A length of 0 or 1 is returned as is. A length of 2 or 3 is returned only when
        ' DividiMarchioComunque is False. A length of 4 or more always yields an empty string
        ' here.
        Select Case appMarchio.Length
            Case 0, 1
                Return appMarchio
            Case 2, 3
                If DividiMarchioComunque(appMarchio) Then
                    ' Assigning the function name and leaving the Select reaches End Function,
                    ' which returns this empty string as the result.
                    Marchio_Breve = ""
                Else
                    Return appMarchio
                End If
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Mirror of Marchio_Breve. A length of 0 or 1 gives an empty string. A length of 2 or 3 is
    ''' spaced out only when DividiMarchioComunque is True. Longer marks are always spaced, e.g.
    ''' "ABCD" becomes "A B C D".
    ''' </summary>
    Private Function Marchio_Lungo(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appMarchio As String
        appMarchio = Me.Marchio(appProdDettaglio)
        If appMarchio Is Nothing Then
            appMarchio = ""
        End If
        Select Case appMarchio.Length
            Case 0, 1
                Return ""
            Case 2, 3
                If DividiMarchioComunque(appMarchio) Then
                    Return Me.DistanziaCaratteriStringa(appMarchio)
                Else
                    Return ""
                End If
            Case Else
                Return Me.DistanziaCaratteriStringa(appMarchio)
        End Select
    End Function

    ''' <summary>
    ''' Returns True as soon as the count reaches one, so the result only says whether any character
    ''' of strapp occurs in the fixed filter string. Each character is tested on its own,
    ''' case-sensitively. An empty input gives False.
    ''' </summary>
    Private Function DividiMarchioComunque(ByVal strapp As String) As Boolean
        Dim i As Integer
        Dim conta As Integer
        Dim strFitro As String
        strFitro = "YZefghklm"
        conta = 0
        For i = 0 To strapp.Length - 1
            If strFitro.IndexOf(strapp.Substring(i, 1)) >= 0 Then
                conta = conta + 1
            End If
        Next

        If conta >= 1 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Removes every space from the marks, so "A B" becomes "AB". When Targa returns "N_A1", it
    ''' also strips CarattereCE from the result. This length is what Marchio_Breve and Marchio_Lungo
    ''' test.
    ''' </summary>
    Private Function Marchio(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strTarga, strMarchio As String
        strTarga = Me.Targa(appProdDettaglio)
        If strTarga = "N_A1" Then
            strMarchio = Replace(Me.Marchi(appProdDettaglio), " ", "")
            strMarchio = Replace(strMarchio, Me.CarattereCE, "")
        Else
            strMarchio = Replace(Me.Marchi(appProdDettaglio), " ", "")
        End If
        Return strMarchio
    End Function

    ''' <summary>
    ''' Appends the divider after every character, then trims. For example, "ABC" builds "A B C "
    ''' and returns "A B C". Trim removes only whitespace, so with a divider of "-" the result keeps
    ''' its trailing "A-B-C-". An empty input returns an empty string.
    ''' </summary>
    Private Function DistanziaCaratteriStringa(ByVal strStringa As String, Optional ByVal strDivisore As String = " ") As String
        Dim i As Integer
        Dim strRet As String
        strRet = ""
        For i = 0 To strStringa.Length - 1
            strRet = strRet & strStringa.Substring(i, 1) & strDivisore
        Next
        Return strRet.Trim
    End Function

    ''' <summary>
    ''' Forces the article code to exactly eight characters: longer codes keep their first eight,
    ''' shorter ones are left-padded with zeros. With the two-character prefix the result is ten
    ''' characters, e.g. "12345" gives "9F00012345" and "1234567890" gives "9F12345678".
    ''' </summary>
    Private Function CodiceArticoloEStabilimento(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appcodArticolo As String
        appcodArticolo = Me.CodiceArticolo(appProdDettaglio)
        If appcodArticolo.Length > 8 Then
            appcodArticolo = appcodArticolo.Substring(0, 8)
        Else
            appcodArticolo = appcodArticolo.PadLeft(8, "0"c)
        End If
        Return Me.RitornaCodiceFarm & appcodArticolo
    End Function

    ''' <summary>
    ''' Barcode form of the ten-character article/plant code, used by P083.
    ''' </summary>
    Private Function CodiceArticoloEStabilimentoABarre(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "*" & Me.CodiceArticoloEStabilimento(appProdDettaglio) & "*"
    End Function

    ''' <summary>
    ''' Adds the "kg " prefix only to a non-empty quantity, e.g. "2.1" becomes "kg 2.1". An empty
    ''' quantity stays empty.
    ''' </summary>
    Private Function QuantitaRefrigerante(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strQtaRef As String
        strQtaRef = Me.QtaRefrigerante(appProdDettaglio)
        If strQtaRef <> "" Then
            strQtaRef = "kg " & strQtaRef
        End If
        Return strQtaRef
    End Function

    ''' <summary>
    ''' Raw minimum pressure from A014. It is shared by P016 and by the combined P118 line.
    ''' </summary>
    Private Function PrsMinima(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A014")
    End Function

    ''' <summary>
    ''' Produces text only when getCoreano(..., True) returns an empty string, e.g. "0.5" becomes
    ''' "MPa Min 0.5". An empty A014 stays empty.
    ''' </summary>
    Private Function PressioneMinima(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strPressMin As String
        If Me.getCoreano(appProdDettaglio, True) = "" Then
            strPressMin = Me.PrsMinima(appProdDettaglio)
            If strPressMin <> "" Then
                strPressMin = "MPa Min " & strPressMin
            End If
            Return strPressMin
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Raw maximum pressure from A015, shared by P017 and P118.
    ''' </summary>
    Private Function PrsMassima(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A015")
    End Function

    ''' <summary>
    ''' Same gating as PressioneMinima, but the prefix is only "Max ", with no unit, e.g. "3.0"
    ''' becomes "Max 3.0".
    ''' </summary>
    Private Function PressioneMassima(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strPressMin As String
        If Me.getCoreano(appProdDettaglio, True) = "" Then
            strPressMin = Me.PrsMassima(appProdDettaglio)
            If strPressMin <> "" Then
                strPressMin = "Max " & strPressMin
            End If
            Return strPressMin
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Raw current from A036. P105 prints it as is, while P020 adds the unit through Corrente_UM.
    ''' </summary>
    Private Function Corrente(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A036")
    End Function

    ''' <summary>
    ''' Adds the "A " prefix only when the current is non-empty, e.g. "4.5" becomes "A 4.5".
    ''' </summary>
    Private Function Corrente_UM(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strCor As String
        strCor = Me.Corrente(appProdDettaglio)
        If strCor <> "" Then
            strCor = "A " & strCor
        End If
        Return strCor
    End Function
    ''' <summary>
    ''' When getCoreano(..., True) returns exactly "COREANO", the configured name is shifted right
    ''' by 26 spaces. Any other value returns the plain configured name.
    ''' </summary>
    Private Function RagioneSociale(ByRef appProdDettaglio As ProdDettaglio) As String
        If Me.getCoreano(appProdDettaglio, True) = "COREANO" Then
            Return Space(26) & Manager.CFGManager.RagioneSocialeCostruttore
        End If
        Return Manager.CFGManager.RagioneSocialeCostruttore
    End Function

    ''' <summary>
    ''' Producer code from article property A008; it is the lookup key for DescrizioneProduttore.
    ''' </summary>
    Private Function CodiceProduttore(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A008")
    End Function

    ''' <summary>
    ''' Only the code "IT" triggers a lookup in the "PRODUTTORE" description table, in the
    ''' configured base language. Any other code, an empty code, or a lookup with no rows yields an
    ''' empty string.
    ''' </summary>
    Private Function DescrizioneProduttore(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim objDesvar As New fendalia.common.DesvarManager
        Dim listaDesVar As List(Of fendalia.common.DesvarManager.DesVar)
        Dim strValoreCampoOriginale As String
        strValoreCampoOriginale = Me.CodiceProduttore(appProdDettaglio)
        If Not (strValoreCampoOriginale = "") And strValoreCampoOriginale = "IT" Then
            listaDesVar = objDesvar.leggi("PRODUTTORE", strValoreCampoOriginale, Manager.CFGManager.LinguaBase)
            ' When several descriptions match, only the first row's Descrizione is used.
            If listaDesVar.Count > 0 Then
                strValoreCampoOriginale = listaDesVar(0).Descrizione
            Else
                strValoreCampoOriginale = ""
            End If
        Else
            strValoreCampoOriginale = ""
        End If
        Return strValoreCampoOriginale
    End Function

End Class
