' Draws product artwork and text onto iTextSharp PDF pages and builds two-language label text for
' a sticker-printing utility. PostElabora is the entry point here: it places one image from the
' production row on the first page through the image helpers. Every coordinate and size passed to
' the text and image helpers is multiplied by appFattore before it reaches iTextSharp. Label text
' comes from getTraduzioneLabel on a TraduzioneLingue, which holds one LinguaEtichette per label
' language, each with its translation rows loaded into memory when it is built. The product's two
' languages and other values are read through GetValoreProprietaArticolo with fixed property
' codes.
Imports stickerManager.Manager
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports stickerManager.fendalia.common.Util
Imports stickerManager.fendalia.common
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Collections.Generic

Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil

#Region " Definizione fattore"

#End Region

#Region " Post Elaborazione"

    ''' <summary>
    ''' Draws on the under-content of page 1, so the image sits behind whatever the page already
    ''' shows.
    ''' </summary>
    Public Sub PostElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PostElabora

        Dim strNomeFile As String = ""
        Dim cb As PdfContentByte = stamper.GetUnderContent(1)

        'carica immagine standard
        If prod.P115 <> "" Then
            strNomeFile = strNomeFile
        End If
        ' Only the file name from P115 is kept and any directory is dropped, so the image is
        ' always looked up in CFGManager.PathFileImmagine.
        strNomeFile = IO.Path.GetFileName(prod.P115)

        ' GetFileName returns Nothing for a Nothing path, and an empty P115 gives an empty name,
        ' so neither case draws anything.
        If Not strNomeFile Is Nothing AndAlso strNomeFile <> "" Then
            ' Places the image at (127, 22) inside a 20 by 16 box, keeping its aspect ratio; if
            ' the file is missing nothing is drawn.
            InserisciImmagine(cb, IO.Path.Combine(CFGManager.PathFileImmagine, strNomeFile), 127, 22, 20, 16, True)
        End If

    End Sub

#End Region

#Region "Gestione Elementi PDF"
    ''' <summary>
    ''' Draws one line at the scaled point with no rotation; the box size is not used, so text is
    ''' neither wrapped nor clipped. ShowTextAligned draws with the content byte's current font, so
    ''' a font must already be set on it.
    ''' </summary>
    Private Sub InserisciTesto(ByRef appFrame As PdfContentByte, ByVal strTesto As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal intAllineamento As Integer)

        If strTesto <> "" Then
            appFrame.BeginText()
            appFrame.ShowTextAligned(intAllineamento, strTesto, intSinistra * appFattore, intSotto * appFattore, 0)
            appFrame.EndText()
        End If

    End Sub

    ''' <summary>
    ''' Splits with getDelimitatore and draws each delimiter after its piece.
    ''' </summary>
    Private Sub InserisciTestoDiviso(ByRef appFrame As PdfContentByte, ByVal strTesto As String, ByVal intSinistra As Integer, _
                          ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, _
                          ByVal intAllineamento As Integer, ByVal intAltezzaRiga As Integer)
        InserisciTestoDiviso(appFrame, strTesto, intSinistra, intSotto, intLarghezza, intAltezza, intAllineamento, intAltezzaRiga, getDelimitatore, False)
    End Sub

    ''' <summary>
    ''' Splits the text on the delimiter and stacks the pieces upward from intSotto, one
    ''' intAltezzaRiga apart, so that the first piece ends up on top.
    ''' </summary>
    Private Sub InserisciTestoDiviso(ByRef appFrame As PdfContentByte, ByVal strTesto As String, ByVal intSinistra As Integer, _
                          ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, _
                          ByVal intAllineamento As Integer, ByVal intAltezzaRiga As Integer, _
                          ByVal appDelimitatore As String, ByVal blnNascondiDelimitatore As Boolean)

        Dim intContatoreDivisioni As Integer
        Dim intContatoreRighe As Integer = 0
        Dim appListaTesto As List(Of String)
        Dim appRiga As String

        ' Consecutive or trailing delimiters give empty pieces; these are skipped below and take
        ' no row.
        appListaTesto = Split(strTesto, appDelimitatore).ToList

        intContatoreRighe = appListaTesto.Count
        ' Walks the pieces from last to first, and the row counter grows only for pieces that are
        ' drawn.
        While intContatoreRighe >= 1
            appRiga = appListaTesto(intContatoreRighe - 1)
            If appRiga <> "" Then
                ' Example: "A|B|C" with intSotto 10 and intAltezzaRiga 5 puts C at 15, B at 20 and
                ' A at 25, each multiplied by appFattore.
                intContatoreDivisioni = intContatoreDivisioni + 1
                appFrame.BeginText()
                ' The first piece drawn, which is the last one in the text, never gets the
                ' delimiter because nothing follows it.
                If intContatoreDivisioni = 1 Then
                    appFrame.ShowTextAligned(intAllineamento, appRiga, intSinistra * appFattore, _
                                             (intSotto + intContatoreDivisioni * intAltezzaRiga) * appFattore, 0)
                Else
                    If blnNascondiDelimitatore Then
                        appFrame.ShowTextAligned(intAllineamento, appRiga, intSinistra * appFattore, _
                                                 (intSotto + intContatoreDivisioni * intAltezzaRiga) * appFattore, 0)
                    Else
                        ' The delimiter is added back at the end of every other piece, so "A|B|C"
                        ' is drawn as "A|", "B|" and "C".
                        appFrame.ShowTextAligned(intAllineamento, appRiga & appDelimitatore, intSinistra * appFattore, _
                                                 (intSotto + intContatoreDivisioni * intAltezzaRiga) * appFattore, 0)
                    End If

                End If
                appFrame.EndText()
            End If
            intContatoreRighe = intContatoreRighe - 1
        End While

    End Sub

    ''' <summary>
    ''' ScaleToFit keeps the aspect ratio inside the box, while ScaleAbsolute stretches the image to
    ''' the exact width and height.
    ''' </summary>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByVal strImmagine As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean)

        Dim img As iTextSharp.text.Image

        ' When the file is missing, the call does nothing and raises no error.
        If File.Exists(strImmagine) Then
            ' The full path: iTextSharp.LGPLv2.Core reads a relative name (PathFileImmagine "Immagini/") as a host.
            img = iTextSharp.text.Image.GetInstance(System.IO.Path.GetFullPath(strImmagine))
            img.SetAbsolutePosition(intSinistra * appFattore, intSotto * appFattore)
            If blnScalaImmagine Then
                img.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
            Else
                img.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
            End If
            appFrame.AddImage(img)
        End If

    End Sub

    ''' <summary>
    ''' Works on the caller's Image object itself, so the position and scale set here stay on it if
    ''' it is used again.
    ''' </summary>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByRef imgImmagine As iTextSharp.text.Image, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean)

        Dim img As iTextSharp.text.Image = imgImmagine

        img.SetAbsolutePosition(intSinistra * appFattore, intSotto * appFattore)
        If blnScalaImmagine Then
            img.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
        Else
            img.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
        End If
        appFrame.AddImage(img)

    End Sub

#End Region

    Private Function Targa(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appValore As String = GetValoreProprietaArticolo(appProdDettaglio, "A005")
        Return appValore
    End Function

#Region "Gestione Multilingua"

    ''' <summary>
    ''' Hands the lookup to appTraduzioniLingue, which joins the two languages' texts; a Nothing
    ''' delimiter means that object's default one is used.
    ''' </summary>
    Private Function LBL_TESTO(ByVal strLingua1 As String, ByVal strLingua2 As String, ByVal strLabel As String, Optional ByVal strDelimitatore As String = Nothing) As String
        Return appTraduzioniLingue.getTraduzioneLabel(strLabel, strLingua1, strLingua2, strDelimitatore)
    End Function

    ''' <summary>
    ''' Takes both languages from the product's article properties.
    ''' </summary>
    Private Function LBL_TESTO(ByRef appProdDettaglio As ProdDettaglio, ByVal strLabel As String, Optional ByVal strDelimitatore As String = Nothing) As String
        Return LBL_TESTO(Lingua1(appProdDettaglio), Lingua2(appProdDettaglio), strLabel, strDelimitatore)
    End Function

    Private Function Lingua1(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appValore As String = GetValoreProprietaArticolo(appProdDettaglio, "A006")
        Return appValore
    End Function

    Private Function Lingua2(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appValore As String = GetValoreProprietaArticolo(appProdDettaglio, "A007")
        Return appValore
    End Function

#End Region

    Private Function UM_Pressione(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appValore As String = GetValoreProprietaArticolo(appProdDettaglio, "A018")
        Return appValore
    End Function

    Private Function MinimaPressione(ByRef appProdDettaglio As ProdDettaglio) As String
        Return PrsMinima(appProdDettaglio) & " " & UM_Pressione(appProdDettaglio)
    End Function

    Private Function MassimaPressione(ByRef appProdDettaglio As ProdDettaglio) As String
        Return PrsMassima(appProdDettaglio) & " " & UM_Pressione(appProdDettaglio)
    End Function

    Private Function TestoRefrigerante(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strTipo As String = TipoRefrigerante(appProdDettaglio)
        Dim strQta As String = QtaRefrigerante(appProdDettaglio)
        If strTipo <> "" Or strQta <> "" Then
            Return TipoRefrigerante(appProdDettaglio) & ": " & QtaRefrigerante(appProdDettaglio) & " kg"
        Else
            Return ""
        End If
    End Function

    Private Function TipoRefrigerante(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appValore As String = GetValoreProprietaArticolo(appProdDettaglio, "A012")
        Return appValore
    End Function

    Private Function QtaRefrigerante(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appValore As String = GetValoreProprietaArticolo(appProdDettaglio, "A013")
        Return appValore
    End Function

    ''' <summary>
    ''' Gives "GIAPPONESE" if either product language is that; otherwise the first non-empty
    ''' language, and "ITALIANO" when both are empty.
    ''' </summary>
    Private Function getGiapponese(ByRef appProdDettaglio As ProdDettaglio, _
                              ByVal blnStringaVuota As Boolean) As String
        Dim strLingua1 As String
        Dim strLingua2 As String
        Dim strGiapponese As String = "GIAPPONESE"
        strLingua1 = Lingua1(appProdDettaglio)
        strLingua2 = Lingua2(appProdDettaglio)

        ' The empty branches keep the initial "GIAPPONESE" value.
        If strLingua1 = strGiapponese Then
        ElseIf strLingua2 = strGiapponese Then
        ElseIf strLingua1 <> "" Then
            strGiapponese = strLingua1
        ElseIf strLingua2 <> "" Then
            strGiapponese = strLingua2
        Else
            strGiapponese = "ITALIANO"
        End If

        Return strGiapponese
    End Function

    ''' <summary>
    ''' Follows the same rule as getGiapponese with "COREANO": a matching language wins, then the
    ''' first non-empty one, then "ITALIANO".
    ''' </summary>
    Private Function getCoreano(ByRef appProdDettaglio As ProdDettaglio, _
                              ByVal blnStringaVuota As Boolean) As String
        Dim strLingua1 As String
        Dim strLingua2 As String
        Dim strCoreano As String = "COREANO"

        strLingua1 = Lingua1(appProdDettaglio)
        strLingua2 = Lingua2(appProdDettaglio)

        If strLingua1 = strCoreano Then
        ElseIf strLingua2 = strCoreano Then
        ElseIf strLingua1 <> "" Then
            strCoreano = strLingua1
        ElseIf strLingua2 <> "" Then
            strCoreano = strLingua2
        Else
            strCoreano = "ITALIANO"
        End If

        Return strCoreano
    End Function

#Region " -- Classi e Strutture pubbliche -- "
    ''' <summary>
    ''' Holds one label language: its description, its code and all its translation rows, so lookups
    ''' never go back to the database.
    ''' </summary>
    Public Class LinguaEtichette

        Private strLingua As String
        Private strCodiceLingua As String

        Private appTraduzione As List(Of TraduzioneCampo)

        Public ReadOnly Property DescrizioneLingua As String
            Get
                Return strLingua
            End Get
        End Property

        ''' <summary>
        ''' An instance built this way has no rows, and GetTraduzione on it always returns an empty
        ''' string.
        ''' </summary>
        Public Sub New()
            strLingua = Nothing
            strCodiceLingua = Nothing
            appTraduzione = Nothing
        End Sub

        Public Sub New(ByVal strAppLingua As String, ByRef myStickerContext As stickerDBDataContext)
            Dim appDesvarManager As New DesvarManager
            Dim myContext As New TraduzioniDataContext

            strLingua = strAppLingua

            ' Matches LINGUELBL entries whose description equals the given language and whose own
            ' language is the configured base language, then takes the first code found.
            strCodiceLingua = appDesvarManager.leggi("LINGUELBL", "", Nothing).Where(Function(appx) appx.Descrizione = strAppLingua And _
                                                                                              appx.Lingua = Manager.CFGManager.LinguaBase).Select(Function(app) app.Codice).FirstOrDefault
            ' A description with no matching entry stops construction with an exception instead of
            ' producing an empty language.
            If strCodiceLingua Is Nothing Then
                Throw New Exception("Errore nella lingua delle LABEL: " & vbNewLine & _
                                       "La lingua " & strAppLingua & " non esiste nelle definizioni")
            End If

            ' Loads every LINGUELBL translation row for this language code at once.
            appTraduzione = (From appTrad In myStickerContext.TraduzioneCampo Where appTrad.Lingua = strCodiceLingua And appTrad.Tabella = "LINGUELBL").ToList
        End Sub

        Public Function GetTraduzione(ByVal strLabel As String) As String
            Dim strRitorno As String
            If Not appTraduzione Is Nothing Then
                ' Returns the first row whose Campo equals the label; a missing label gives an
                ' empty string, not Nothing.
                strRitorno = appTraduzione.Where(Function(App) App.Campo = strLabel).Select(Function(App) App.Traduzione).FirstOrDefault
                If strRitorno Is Nothing Then strRitorno = ""
            Else
                strRitorno = ""
            End If
            ' Encodes the text to UTF-16 bytes and decodes it back; well-formed text comes out
            ' unchanged.
            Return System.Text.Encoding.Unicode.GetString(System.Text.Encoding.Unicode.GetBytes(strRitorno))
        End Function

    End Class

    ''' <summary>
    ''' Builds every label language for the base language once, so later lookups are searches in
    ''' memory.
    ''' </summary>
    Public Class TraduzioneLingue
        Private elencoLingue As List(Of LinguaEtichette)
        Private mDelimitatore As String

        Public Sub New(ByRef myStickerContext As stickerDBDataContext, ByVal strAppDelimitatore As String)

            Dim appDesvarManager As New DesvarManager
            Dim strLinguaBase As String = CFGManager.LinguaBase

            ' Takes the descriptions of all LINGUELBL entries defined in the base language; each
            ' becomes a LinguaEtichette, which queries its translations in its constructor.
            Dim appLingueLabel As List(Of String) = appDesvarManager.leggi("LINGUELBL", "", Nothing).Where(Function(app) app.Lingua = strLinguaBase).Select(Function(app) app.Descrizione).ToList


            elencoLingue = New List(Of LinguaEtichette)
            For Each strAppLingua As String In appLingueLabel
                elencoLingue.Add(New LinguaEtichette(strAppLingua, myStickerContext))
            Next

            mDelimitatore = strAppDelimitatore
        End Sub

        ''' <summary>
        ''' Joins the label's text in the first and second language, with the delimiter between them
        ''' only when both parts are present.
        ''' </summary>
        Public Function getTraduzioneLabel(ByVal strLabel As String, ByVal strLingua1 As String, ByVal strLingua2 As String, Optional ByVal strDelimitatore As String = Nothing)
            Dim appLingua As LinguaEtichette
            Dim strTraduzione As String = ""

            ' A Nothing delimiter falls back to the one given at construction, while an empty
            ' string is kept as it is.
            If strDelimitatore Is Nothing Then strDelimitatore = mDelimitatore

            If strLingua1 <> "" Then
                appLingua = elencoLingue.Where(Function(app) app.DescrizioneLingua = strLingua1).Select(Function(app) app).FirstOrDefault
                strTraduzione = appLingua.GetTraduzione(strLabel)
            End If

            If strLingua2 <> "" Then
                ' Example: first text "X", second "Y", delimiter "/" gives "X/Y"; if the first is
                ' empty or not found, the result is just "Y" with no leading delimiter.
                If strTraduzione <> "" Then
                    strTraduzione = strTraduzione & strDelimitatore
                End If
                appLingua = elencoLingue.Where(Function(app) app.DescrizioneLingua = strLingua2).Select(Function(app) app).FirstOrDefault
                strTraduzione = strTraduzione & appLingua.GetTraduzione(strLabel)
            End If

            Return strTraduzione
        End Function

    End Class

#End Region

End Class
