' Builds the strings that fill a product label's fields, one private function per field, each
' taking the production detail record being printed. Most values come from
' GetValoreProprietaArticolo, which finds the row's article in listaArticoli by key and then reads
' a property, named by a code such as "A056", through reflection. GetValoreProprietaRiga does the
' same on the row itself. Many fields branch on the two-letter accessory type from
' BoxLabel_Tipo_ACC, and "CH" and "GT" often blank or change the output. Composite values such as
' the article-plus-serial lines and the Code 39 barcode join these pieces, with AnnoCodificato
' supplying the encoded order date.
Imports System.Math
Imports stickerManager.Helper
Imports stickerManager.Manager
Imports System.Xml.Schema
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Web.HttpUtility
Imports System.IO
Partial Public Class VelvoroBaseUtil
    Implements IBaseUtil

#Region "Properties"
    ' Definisco una lista di supporto


    Private Function BoxLabel_CE(ByRef appProdDettaglio As ProdDettaglio) As String

        ' A non-empty A014 value becomes a file name in the configured image folder with ".BMP"
        ' appended; for example "XYZ" gives PathFileImmagine combined with "XYZ.BMP". An empty
        ' value returns "". The property is read twice, and each read repeats the article search.
        If GetValoreProprietaArticolo(appProdDettaglio, "A014") <> "" Then
            Return Path.Combine(CFGManager.PathFileImmagine, GetValoreProprietaArticolo(appProdDettaglio, "A014") & ".BMP")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Confronto l'articolo che sto cercando in distinta con la chiave
    ''' </summary>
    ''' <param name="artApp"></param>
    ''' <remarks></remarks>
    Private Function findArticoloInProduzione(ByVal artApp As Articolo) As Boolean
        ' Used as the predicate for List.Find, which passes only the candidate article. The key to
        ' match is therefore read from the shared field testChiaveArticolo, and
        ' GetValoreProprietaArticolo must set that field before every Find.
        If artApp Is Nothing Then Return False
        Return (testChiaveArticolo = artApp.ChiaveArticolo)
    End Function

    ''' <summary>
    ''' Reads the public property whose name is Campo from the object's runtime type by reflection.
    ''' A property value of Nothing becomes "". Any other value is converted to String by the
    ''' implicit conversion on return, so numbers and dates arrive in their default text form.
    ''' </summary>
    Private Function getValore(ByRef objApp As Object, ByVal Campo As String) As String
        If objApp Is Nothing Then
            ' A null source object is an error rather than an empty value, and the message carries
            ' the requested field name so the failing label field can be identified.
            Throw New Exception("Impossibile recuperare il dato " & Campo & " dall'oggetto perchè l'oggetto è nullo")
        End If
        Dim result = objApp.GetType().GetProperty(Campo).GetValue(objApp, Nothing)
        If result Is Nothing Then
            Return ""
        Else
            Return result
        End If
    End Function

    ''' <summary>
    ''' Reads the same property, A056, as CertificazioneCE, so both functions always return the same
    ''' text.
    ''' </summary>
    Private Function TypeArticolo(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A056")
    End Function

    ''' <summary>
    ''' The _L6 variants read a separate set of properties (A097 to A102) in place of those used by
    ''' the plain variants.
    ''' </summary>
    Private Function TypeArticolo_L6(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A097")
    End Function

    Private Function BoxLabel_Tipo(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A005")
    End Function


    ''' <summary>
    ''' Individua il tipo di Burner alla quale va accoppiata l'ACC
    ''' </summary>
    ''' <param name="appProdDettaglio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function BoxLabel_Tipo_ACC(ByRef appProdDettaglio As ProdDettaglio) As String
        ' The result is always two characters. Two spaces mean "not an accessory", so callers can
        ' compare it against two-letter codes without a length check.
        Dim tipoACC As String = "  "
        Dim appTipo As String
        appTipo = BoxLabel_Tipo(appProdDettaglio)
        ' The length test (more than five characters) guarantees that Substring(4, 2) has two
        ' characters to take. The prefix test ignores case. For example, "acc_ch1" gives "CH",
        ' while "ACC_C" is too short and gives two spaces.
        If appTipo.Length > 5 AndAlso appTipo.Substring(0, 4).ToUpper = "ACC_" Then
            tipoACC = appTipo.Substring(4, 2).ToUpper
        Else
            tipoACC = "  "
        End If
        Return tipoACC
    End Function

    ''' <summary>
    ''' Returns a bare file name that is not combined with the image folder, unlike BoxLabel_CE and
    ''' the IconaBurner functions. The two-space non-accessory value falls to Case Else and gives
    ''' "".
    ''' </summary>
    Private Function ImmagineBruciatore(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim img As String = ""
        Dim tipoACC As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoACC
            Case "CB"
                img = "Burner.gif"
            Case "BB"
                img = "Body.gif"
            Case "CH"
                img = "Head.gif"
            Case "GT"
                img = "Gas_Train.GIF"
            Case Else
                img = ""
        End Select
        Return img
    End Function
    ''' <summary>
    ''' Returns the accessory type itself, except for "CH" and "GT", which give "". For
    ''' non-accessories this means two spaces rather than an empty string.
    ''' </summary>
    Private Function IconaBurner(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim tipoBurner As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoBurner
            Case "CH", "GT"
                Return ""
            Case Else
                Return tipoBurner
        End Select
    End Function
    ''' <summary>
    ''' IconaBurner1, 2 and 3 follow one pattern on different properties (A055, A053, A047). When
    ''' the property is empty they return Nothing instead of "", which a caller can tell apart from
    ''' an empty path.
    ''' </summary>
    Private Function IconaBurner1(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strApp As String = GetValoreProprietaArticolo(appProdDettaglio, "A055")
        If strApp <> "" Then
            Return Path.Combine(CFGManager.PathFileImmagine, strApp & ".BMP")
        Else
            Return Nothing
        End If
    End Function
    Private Function IconaBurner2(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strApp As String = GetValoreProprietaArticolo(appProdDettaglio, "A053")
        If strApp <> "" Then
            Return Path.Combine(CFGManager.PathFileImmagine, strApp & ".BMP")
        Else
            Return Nothing
        End If
    End Function
    Private Function IconaBurner3(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strApp As String = GetValoreProprietaArticolo(appProdDettaglio, "A047")
        If strApp <> "" Then
            Return Path.Combine(CFGManager.PathFileImmagine, strApp & ".BMP")
        Else
            Return Nothing
        End If
    End Function
    Private Function MadeINCE(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim tipoBurner As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoBurner
            Case "CH", "GT"
                Return ""
            Case Else
                ' The year is built as "20" plus the two-digit year of the order date; an order
                ' dated 2012 ends in "2012". "CH" and "GT" accessories get no line at all.
                Return "SITE-A - Made in EU - 20" & DataOrdine(appProdDettaglio).ToString("yy")
        End Select
    End Function
    Private Function CertificazioneCE(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A056")
    End Function

    Private Function CodiceArticolo(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A002")
    End Function

    ''' <summary>
    ''' Returns the full burner article-and-serial line only when the A056 property has text;
    ''' otherwise the field stays empty.
    ''' </summary>
    Private Function CodiceECertificazioneCE(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim certCE As String = CertificazioneCE(appProdDettaglio)
        If certCE = "" Then
            Return ""
        Else
            Return ArticoloMatricola_Burner(appProdDettaglio)
        End If
    End Function

    Private Function ControlloTesto(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A061")
    End Function
    Private Function ControlloTesto_L6(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A102")
    End Function

    Private Function Testo2Burner(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A057")
    End Function

    Private Function Testo2Burner_L6(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A098")
    End Function

    Private Function Testo3Burner(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A058")
    End Function
    Private Function Testo3Burner_L6(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A099")
    End Function
    Private Function Testo3BOX(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A017")
    End Function
    Private Function Testo15Burner(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A070")
    End Function
    ''' <summary>
    ''' Chooses the side by the first letter of A061, ignoring case. "B" or "G" fills the left-side
    ''' fields (Testo2Sx, Testo3Sx, Testo15Sx), "H" fills the right-side ones, and any other letter
    ''' or an empty value gives "".
    ''' </summary>
    Private Function Testo2Sx(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String = ControlloTesto(appProdDettaglio)
        If appTipo.Length > 0 Then
            If appTipo.Substring(0, 1).ToUpper = "B" Or appTipo.Substring(0, 1).ToUpper = "G" Then
                appTipo = Testo2Burner(appProdDettaglio)
            Else
                appTipo = ""
            End If
        Else
            appTipo = ""
        End If
        Return appTipo
    End Function
    ''' <summary>
    ''' Mirrors Testo2Sx for the right side. Only a leading "H" on A061 returns the A057 text, so at
    ''' most one of the pair is non-empty for a given article.
    ''' </summary>
    Private Function Testo2Dx(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String = ControlloTesto(appProdDettaglio)
        If appTipo.Length > 0 Then
            If appTipo.Substring(0, 1).ToUpper = "H" Then
                appTipo = Testo2Burner(appProdDettaglio)
            Else
                appTipo = ""
            End If
        Else
            appTipo = ""
        End If
        Return appTipo
    End Function
    Private Function Testo3Sx(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String = ControlloTesto(appProdDettaglio)
        If appTipo.Length > 0 Then
            If appTipo.Substring(0, 1).ToUpper = "B" Or appTipo.Substring(0, 1).ToUpper = "G" Then
                appTipo = Testo3Burner(appProdDettaglio)
            Else
                appTipo = ""
            End If
        Else
            appTipo = ""
        End If
        Return appTipo
    End Function

    ''' <summary>
    ''' The A018 text is suppressed for "CH" and "GT" accessories and shown for everything else,
    ''' including non-accessories.
    ''' </summary>
    Private Function Testo4Sx(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String
        Dim tipoBurner As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoBurner
            Case "CH", "GT"
                appTipo = ""
            Case Else
                appTipo = GetValoreProprietaArticolo(appProdDettaglio, "A018")
        End Select
        Return appTipo
    End Function

    ''' <summary>
    ''' The inverse of Testo4Sx in scope: A100 is shown only for "CH" accessories, and "GT" and all
    ''' other types give "".
    ''' </summary>
    Private Function Testo4Sx_L6(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String
        Dim tipoBurner As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoBurner
            Case "CH"
                appTipo = GetValoreProprietaArticolo(appProdDettaglio, "A100")
            Case Else
                appTipo = ""
        End Select
        Return appTipo
    End Function

    ''' <summary>
    ''' This function has no Else branch for an empty A061, but the result is still "" in that case,
    ''' because the empty control value itself is returned.
    ''' </summary>
    Private Function Testo3Dx(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String = ControlloTesto(appProdDettaglio)
        If appTipo.Length > 0 Then
            If appTipo.Substring(0, 1).ToUpper = "H" Then
                appTipo = Testo3Burner(appProdDettaglio)
            Else
                appTipo = ""
            End If
        End If
        Return appTipo
    End Function
    ''' <summary>
    ''' Testo15Sx and Testo15Dx apply the same B/G versus H split to the A070 text.
    ''' </summary>
    Private Function Testo15Sx(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String = ControlloTesto(appProdDettaglio)
        If appTipo.Length > 0 Then
            If appTipo.Substring(0, 1).ToUpper = "B" Or appTipo.Substring(0, 1).ToUpper = "G" Then
                appTipo = Testo15Burner(appProdDettaglio)
            Else
                appTipo = ""
            End If
        Else
            appTipo = ""
        End If

        Return appTipo
    End Function
    Private Function Testo15Dx(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String = ControlloTesto(appProdDettaglio)
        If appTipo.Length > 0 Then
            If appTipo.Substring(0, 1).ToUpper = "H" Then
                appTipo = Testo15Burner(appProdDettaglio)
            Else
                appTipo = ""
            End If
        Else
            appTipo = ""
        End If

        Return appTipo
    End Function
    ''' <summary>
    ''' Although named for the right side, this function uses the left-side rule: A083 is returned
    ''' only when A061 starts with "B" or "G".
    ''' </summary>
    Private Function Memo2DX(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String = ControlloTesto(appProdDettaglio)
        If appTipo.Length > 0 Then
            If appTipo.Substring(0, 1).ToUpper = "B" Or appTipo.Substring(0, 1).ToUpper = "G" Then
                appTipo = GetValoreProprietaArticolo(appProdDettaglio, "A083")
            Else
                appTipo = ""
            End If
        Else
            appTipo = ""
        End If

        Return appTipo
    End Function

    ''' <summary>
    ''' Treats a non-numeric last character of the trimmed article code as its revision. For
    ''' example, "ABC123X" gives "X", while "ABC1234" and an empty code give "".
    ''' </summary>
    Private Function RevisioneArticolo(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appString As String = ""
        appString = CodiceArticolo(appProdDettaglio).Trim
        If appString <> "" Then
            appString = Right(appString, 1)
            ' A numeric last character takes the empty Then branch and falls through to clear the
            ' result, so only letters and other non-digits are returned.
            If IsNumeric(appString) Then
            Else
                Return appString
            End If
            appString = ""
        Else
            appString = ""
        End If
        Return appString
    End Function
    ''' <summary>
    ''' Drops the revision character when there is one; for example, "ABC123X" becomes "ABC123". The
    ''' stripped form is built from the trimmed code, but a code without a revision is returned
    ''' exactly as stored, surrounding spaces included.
    ''' </summary>
    Private Function CodiceArticoloSenzaRevisione(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appString As String = ""
        appString = RevisioneArticolo(appProdDettaglio)
        If appString <> "" Then
            appString = CodiceArticolo(appProdDettaglio).Trim
            appString = Left(appString, Len(appString) - 1)
        Else
            appString = CodiceArticolo(appProdDettaglio)
        End If
        Return appString
    End Function
    Private Function Barcode39ArticoloMatricolaChiaro(ByRef appProdDettaglio As ProdDettaglio) As String
        'Controllo se si tratta di articoli matricolati
        Dim appString As String = ""
        Dim appMatricola As String = Matricola(appProdDettaglio)
        Dim appCodice As String = CodiceArticoloSenzaRevisione(appProdDettaglio).Trim

        ' A seven-character base code selects prefix "G" and a seven-digit serial; any other
        ' length selects "K" and a six-digit serial. For example, code "1234567" with serial "42"
        ' gives "G1234567-0000042", and code "123456" gives "K123456-000042". Right keeps only the
        ' last digits, so serial "123456789" becomes "3456789" in the G form.
        If appCodice.Length = 7 Then
            appString = appString & "G"
            appMatricola = Right(appMatricola.PadLeft(7, "0"), 7)
        Else
            appString = appString & "K"
            appMatricola = Right(appMatricola.PadLeft(6, "0"), 6)
        End If
        appString = appString & appCodice & "-"
        appString = appString & appMatricola
        Return appString
    End Function

    ''' <summary>
    ''' Code 39 marks the start and end of a symbol with an asterisk, so the readable text from
    ''' Barcode39ArticoloMatricolaChiaro is wrapped in "*" for the barcode font.
    ''' </summary>
    Private Function Barcode39ArticoloMatricola(ByRef appProdDettaglio As ProdDettaglio) As String
        'Controllo se si tratta di articoli matricolati
        Return "*" & Barcode39ArticoloMatricolaChiaro(appProdDettaglio) & "*"
    End Function

    ''' <summary>
    ''' Every article-level field flows through here: the row's article key is written to
    ''' testChiaveArticolo, and the matching article is then read by property name. If no article in
    ''' listaArticoli has that key, the result is "" instead of an error.
    ''' </summary>
    Private Function GetValoreProprietaArticolo(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        ' Acquisisco l'oggetto articolo
        testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo
        ' Find returns the first article whose key matches, or Nothing when none does. With
        ' duplicate keys, only the first is ever used.
        Dim art As Articolo = Me.listaArticoli.Find(AddressOf findArticoloInProduzione)
        If art Is Nothing Then
            Return ""
        End If
        Dim strResult As String = getValore(art, strProprieta)
        If strResult IsNot Nothing Then
            Return strResult
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Reads from the production row rather than the article, so no list search or shared key is
    ''' involved. A detail record with no row gives "".
    ''' </summary>
    Private Function GetValoreProprietaRiga(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        ' Acquisisco l'oggetto riga correntemente lavorata
        Dim riga As ProdRiga = appProdDettaglio.ProdRiga
        If riga Is Nothing Then
            Return ""
        End If
        Dim strResult As String = getValore(riga, strProprieta)
        If strResult IsNot Nothing Then
            Return strResult
        Else
            Return ""
        End If
    End Function

    Private Function CodiceLotto_Box(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A033")
    End Function
    ''' <summary>
    ''' For "CH" and "GT" accessories the description is a fixed "-", so the article-and-serial line
    ''' keeps its space-separated layout.
    ''' </summary>
    Private Function DescrizioneMatricola_Box(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appTipo As String
        Dim tipoBurner As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoBurner
            Case "CH", "GT"
                appTipo = "-"
            Case Else
                appTipo = GetValoreProprietaArticolo(appProdDettaglio, "A031")
        End Select
        Return appTipo
    End Function
    Private Function CodiceLotto_Burner(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A074")
    End Function

    Private Function DescrizioneMatricola_Burner(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A072")
    End Function

    ''' <summary>
    ''' Controllo se per l'articolo è richiesto il testo10
    ''' </summary>
    ''' <param name="appProdDettaglio"></param>
    ''' <returns>
    ''' Divers10 
    ''' Divers15
    ''' </returns>
    ''' <remarks></remarks>
    Private Function TipoLabel55(ByVal appProdDettaglio As Object) As String
        ' Callers compare this value with Select Case, which is exact and case-sensitive, so only
        ' "DIVERS10" or "VANNE01" written exactly that way switches their fields on.
        Return GetValoreProprietaArticolo(appProdDettaglio, "A087")
    End Function

    ''' <summary>
    ''' Returns A097, the same property TypeArticolo_L6 reads, but only when the label type is
    ''' "DIVERS10".
    ''' </summary>
    Private Function Divers10_Text1(ByVal appProdDettaglio As Object) As String
        Dim tipoLabel As String
        tipoLabel = TipoLabel55(appProdDettaglio)
        Select Case tipoLabel
            Case "DIVERS10"
                Return GetValoreProprietaArticolo(appProdDettaglio, "A097")
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' For "VANNE01" labels, a non-empty A097 gets the prefix "N°: ", so "15" prints as "N°: 15".
    ''' An empty value prints nothing rather than a bare prefix.
    ''' </summary>
    Private Function Vanne01_Text1(ByVal appProdDettaglio As Object) As String
        Dim tipoLabel As String
        tipoLabel = TipoLabel55(appProdDettaglio)
        Select Case tipoLabel
            Case "VANNE01"
                Dim strApp As String = GetValoreProprietaArticolo(appProdDettaglio, "A097")
                If strApp <> "" Then
                    Return "N°: " & strApp
                Else
                    Return ""
                End If
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' This function and the other Vanne01 functions without an As clause return Object. Each
    ''' returns its property only for "VANNE01" labels and "" for any other label type.
    ''' </summary>
    Private Function Vanne01_Memo2(ByVal appProdDettaglio As Object)
        Dim tipoLabel As String
        tipoLabel = TipoLabel55(appProdDettaglio)
        Select Case tipoLabel
            Case "VANNE01"
                Return GetValoreProprietaArticolo(appProdDettaglio, "A124")
            Case Else
                Return ""
        End Select
    End Function
    Private Function Vanne01_Text2(ByVal appProdDettaglio As Object)
        Dim tipoLabel As String
        tipoLabel = TipoLabel55(appProdDettaglio)
        Select Case tipoLabel
            Case "VANNE01"
                Return GetValoreProprietaArticolo(appProdDettaglio, "A098")
            Case Else
                Return ""
        End Select
    End Function

    Private Function Vanne01_Article(ByVal appProdDettaglio As Object)
        Dim tipoLabel As String
        tipoLabel = TipoLabel55(appProdDettaglio)
        Select Case tipoLabel
            Case "VANNE01"
                Return GetValoreProprietaArticolo(appProdDettaglio, "A084")
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' A non-empty A114 is followed by a space and the order number. An empty A114 suppresses the
    ''' order number as well.
    ''' </summary>
    Private Function Vanne01_Text18(ByVal appProdDettaglio As Object)
        Dim tipoLabel As String
        tipoLabel = TipoLabel55(appProdDettaglio)
        Select Case tipoLabel
            Case "VANNE01"
                Dim strApp As String = GetValoreProprietaArticolo(appProdDettaglio, "A114")
                If strApp = "" Then
                    Return ""
                Else
                    Return strApp & " " & NumeroOrdine(appProdDettaglio)

                End If
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Same pattern as Vanne01_Text18, with A115 followed by the encoded year from AnnoCodificato.
    ''' </summary>
    Private Function Vanne01_Text19(ByVal appProdDettaglio As Object)
        Dim tipoLabel As String
        tipoLabel = TipoLabel55(appProdDettaglio)
        Select Case tipoLabel
            Case "VANNE01"
                Dim strApp As String = GetValoreProprietaArticolo(appProdDettaglio, "A115")
                If strApp = "" Then
                    Return ""
                Else
                    Return strApp & " " & AnnoCodificato(appProdDettaglio)

                End If
            Case Else
                Return ""
        End Select
    End Function
    Private Function ArticoloMatricola_Box(ByRef appProdDettaglio As ProdDettaglio) As String
        'Controllo se si tratta di articoli matricolati
        Dim appString As String
        ' Joins the article code, box lot, encoded year and description with single spaces, plus a
        ' trailing space before the serial. For example, "ABC A1 T03 D1 000042" is built for a
        ' non-accessory with serial "42" and an order date in March 2010 (the year letter assumes
        ' a Marchio starting with "E").
        appString = CodiceArticolo(appProdDettaglio) & " " & CodiceLotto_Box(appProdDettaglio) & " " & AnnoCodificato(appProdDettaglio) & " " & DescrizioneMatricola_Box(appProdDettaglio) & " "
        Dim tipoBurner As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoBurner
            Case "CH", "GT"
                ' "CH" and "GT" accessories carry an eight-digit zero-padded serial and all other
                ' articles a six-digit one; longer serials keep only their last digits.
                appString = appString & Right(Matricola(appProdDettaglio).PadLeft(8, "0"), 8)
            Case Else
                appString = appString & Right(Matricola(appProdDettaglio).PadLeft(6, "0"), 6)
        End Select


        Return appString
    End Function

    ' 07/07/10 modificata aggiungendo matricola con 6 cifre
    Private Function ArticoloMatricola_Burner(ByRef appProdDettaglio As ProdDettaglio) As String
        'Controllo se si tratta di articoli matricolati
        Dim appString As String
        ' Unlike the box version, the serial here is always six digits, and the lot and
        ' description come from the burner properties (A074, A072).
        appString = CodiceArticolo(appProdDettaglio) & " " & CodiceLotto_Burner(appProdDettaglio) & " " & AnnoCodificato(appProdDettaglio) & " " & DescrizioneMatricola_Burner(appProdDettaglio) & " " & Right(Matricola(appProdDettaglio).PadLeft(6, "0"), 6)
        Return appString
    End Function


    ''' <summary>
    ''' The serial number is taken directly from the detail record's D004 value, not from the
    ''' article.
    ''' </summary>
    Private Function Matricola(ByRef appProdDettaglio As ProdDettaglio) As String
        Return appProdDettaglio.D004
    End Function


    ''' <summary>
    ''' CH and GT accessories print both codes, e.g. "T03 - " followed by the AnnoFenvedor code. All
    ''' other articles print one code, picked by the first letter of Marchio: "E" gives AnnoEK,
    ''' anything else or an empty Marchio gives AnnoFenvedor.
    ''' </summary>
    Private Function AnnoCodificato(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appString As String = ""
        Dim datoEstratto As String
        Dim tipoBurner As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case tipoBurner
            Case "CH", "GT"
                appString = AnnoEK(appProdDettaglio) & " - " & AnnoFenvedor(appProdDettaglio)
            Case Else
                appString = ""
        End Select

        ' After the CH/GT branch, the text always contains " - ", so it is never empty. This test
        ' therefore sends only other article types to the Marchio rule.
        If appString = "" Then
            datoEstratto = Marchio(appProdDettaglio)
            If datoEstratto.Length > 0 Then
                If datoEstratto.Substring(0, 1).ToUpper = "E" Then
                    appString = AnnoEK(appProdDettaglio)
                Else
                    appString = AnnoFenvedor(appProdDettaglio)
                End If
            Else
                appString = AnnoFenvedor(appProdDettaglio)
            End If
        End If
        Return appString
    End Function


    ''' <summary>
    ''' Encodes the order date as a year letter followed by the two-digit month. For example, March
    ''' 2010 gives "T03" and December 2003 gives "K12"; the table skips the letters "O" and "Q".
    ''' </summary>
    Private Function AnnoEK(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim dtApp As DateTime
        dtApp = DataOrdine(appProdDettaglio)
        Dim strAnno As String = dtApp.ToString("yyyy")
        Dim strMese As String = dtApp.ToString("MM")
        Select Case strAnno
            Case "2003"
                strAnno = "K"
            Case "2004"
                strAnno = "L"
            Case "2005"
                strAnno = "M"
            Case "2006"
                strAnno = "N"
            Case "2007"
                strAnno = "P"
            Case "2008"
                strAnno = "R"
            Case "2009"
                strAnno = "S"
            Case "2010"
                strAnno = "T"
            Case "2011"
                strAnno = "U"
            Case "2012"
                strAnno = "V"
            Case "2013"
                strAnno = "W"
            Case Else
                ' Orders dated before 2003 or after 2013 make this function, and every field built
                ' on AnnoCodificato, raise an error instead of printing an empty code.
                Throw New Exception("ERRORE: Anno non codificato")
        End Select
        Return strAnno & strMese
    End Function

    ''' <summary>
    ''' The memo text is chosen by the exact A169 value of the article. Three listed values give
    ''' multi-language warning paragraphs, joined with CR/LF, and any other value gives "". The
    ''' value "13014693" has an empty memo here and an image in Immagine1PerLabel3_150X30.
    ''' </summary>
    Private Function Memo1PerLabel3_150X30(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appString As Object
        Dim appProduzione As String = layer3(appProdDettaglio)
        Select Case appProduzione
            Case "13016869"
                appString = "* Ce bruleur doit etre installe selon les regles en vigueur et utilise uniquement dans un local bien aere. Veuillez consulter les instructions avant l'installation et l'utilisation. Couper le courant electrique et l'alimentation du combustible avant toute operation de service." & vbCrLf & _
                                "* Dieser Brenner muss nach Vorschrift und nur in elnem gut geluefteten Raum installiert werden. Vor Montage und Inbetriebnahme die Betriebs- anleitung lesen. Vor jedem Arbeitsvorgang, Strom ausschalten und Brennstoff schliessen." & vbCrLf & _
                                "* Questo bruciatore deve essere installato secondo le regole in vigore ed utilizzato in un locale ben areato. Consultare le istruzioni tecniche prima della sua installazione e utilizzazione. Prima di effettuare qualsiasi intervento, disinserire l’alimentazione elettrica e chiudere i rubinetti del combustibile ." & vbCrLf & _
                                "* This burner must be installed according to current regulations and used only in a well-ventilated room. Please read the operating instructions before installation and use. Disconnect mains and close fuel shut-off valve before servicing." & vbCrLf & _
                                "* Montage en inbedrijfstelling volgens de instructies in het montage en bedieningsvoorschrift. De brander alleen opstellen in goed geventileerde ruimten. Voor alle werkzaamheden brandstof en stroom afsluiten."
            Case "13005021"
                appString = "* Ce bruleur doit etre installe selon les regles en vigueur et utilise uniquement dans un local bien aere. Veuillez consulter les instructions avant l'installation et l'utilisation. Couper le courant electrique et l'alimentation du combustible avant toute operation de service." & vbCrLf & _
                               "* Dieser Brenner muss nach Vorschrift und nur in elnem gut geluefteten Raum installiert werden. Vor Montage und Inbetriebnahme die Betriebsanleistung lesen. Vor jedem Arbeitsvorgang, Strom ausschalten und Gas schliessen." & vbCrLf & _
                               "* Questo bruciatore deve essere installato secondo le regole in vigore ed utilizzato in un locale ben areato. Consultare le istruzioni tecniche prima della sua installazione e utilizzazione. Prima di effettuare qualsiasi intervento, disinserire l’alimentazione elettrica e chiudere i rubinetti del combustibile ." & vbCrLf & _
                               "* Este quemador debe sor instalado on salas con una ventilacion adecuada irease normativa vigentel Antes de realizar el montage y la puesta en marcha lease las instrucciones de servicio. Antes de realizar cualquier intervencion, quitar tension y cortar el suministro de combustible."
            Case "13014693"
                appString = ""
            Case "13001247"
                appString = "* Ce bruleur doit etre installe selon les regles en vigueur et utilise uniquement dans un local bien aere. Veuillez consulter les instructions avant l'installation et l'utilisation. Couper le courant electrique et l'alimentation du combustible avant toute operation de service." & vbCrLf & _
                                "* Dieser Brenner muss nach Vorschrift und nur in elnem gut geluefteten Raum installiert werden. Vor Montage und Inbetriebnahme die Betriebs- anleitung lesen. Vor jedem Arbeitsvorgang, Strom ausschalten und Brennstoff schliessen." & vbCrLf & _
                                "* Questo bruciatore deve essere installato secondo le regole in vigore ed utilizzato in un locale ben areato. Consultare le istruzioni tecniche prima della sua installazione e utilizzazione. Prima di effettuare qualsiasi intervento, disinserire l’alimentazione elettrica e chiudere i rubinetti del combustibile ." & vbCrLf & _
                                "* Este quemador debe sor instalado on salas con una ventilacion adecuada irease normativa vigentel Antes de realizar el montage y la puesta en marcha lease las instrucciones de servicio. Antes de realizar cualquier intervencion, quitar tension y cortar el suministro de combustible." & vbCrLf & _
                                "* Montage en inbedrijfstelling volgens de instructies in het montage en bedieningsvoorschrift. De brander alleen opstellen in goed geventileerde ruimten. Voor alle werkzaamheden brandstof en stroom afsluiten."
            Case Else
                appString = ""
        End Select

        Return appString
    End Function

    ''' <summary>
    ''' Only the A169 value "13014693" yields an image path, a fixed BMP file in the configured
    ''' image folder. Every other value, listed or not, gives "".
    ''' </summary>
    Private Function Immagine1PerLabel3_150X30(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appString As Object
        Dim appProduzione As String = layer3(appProdDettaglio)
        Select Case appProduzione
            Case "13016869"
                appString = ""
            Case "13005021"
                appString = ""
            Case "13014693"
                appString = Path.Combine(CFGManager.PathFileImmagine, "13014693b.BMP")
            Case "13001247"
                appString = ""
            Case Else
                appString = ""
        End Select

        Return appString
    End Function

    ''' <summary>
    ''' Returns the A165 article property unchanged.
    ''' </summary>
    Private Function Memo2PerLabel5_100X30(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strLayer5 As String = Me.layer5(appProdDettaglio)


        Return strLayer5
    End Function

    ''' <summary>
    ''' layer2 reads property R012 from the production row, while layer3 and layer5 read article
    ''' properties, so only layer2 works when the article is missing from listaArticoli.
    ''' </summary>
    Private Function layer2(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaRiga(appProdDettaglio, "R012")
    End Function

    Private Function layer3(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A169")
    End Function

    Private Function layer5(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A165")
    End Function

#End Region


End Class
