Imports log4net
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports Dotnet.Commons.Reflection
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.IO
Imports Microsoft.Win32

Partial Public Class VelvoroBaseUtil
    Implements IBaseUtil

#Region "Variabili a livello di classe"

    ''' <summary>
    ''' Every layout value in millimetres is multiplied by this factor to get PDF units. For
    ''' example, the logo box 115,164 sized 95x88 lands at 338.2,482.4 and is sized 279.4x258.8.
    ''' </summary>

#End Region

#Region "Routines per il modulo Fenvedor"

    ''' <summary>
    ''' This builds the manufacturing period code from the order date: a year letter followed by
    ''' a quarter letter.
    ''' </summary>
    Private Function AnnoFenvedor(ByRef appProdDettaglio As ProdDettaglio) As String

        Dim dtOrdine As Date = DataOrdine(appProdDettaglio)
        Dim appAnno As String = dtOrdine.ToString("yyyy")
        Dim appMese As String

        'Codifica Anni
        Select Case appAnno
            Case "2003"
                appAnno = "K"
            Case "2004"
                appAnno = "L"
            Case "2005"
                appAnno = "M"
            Case "2006"
                appAnno = "N"
            Case "2007"
                appAnno = "P"
            Case "2008"
                appAnno = "R"
            Case "2009"
                appAnno = "S"
            Case "2010"
                appAnno = "T"
            Case "2011"
                appAnno = "U"
            Case "2012"
                appAnno = "V"
            Case "2013"
                appAnno = "W"
            Case Else
                Throw New Exception("ERRORE: Anno non codificato")
        End Select

        'Codifica Mesi
        Select Case CInt(dtOrdine.ToString("MM"))
            ' Months are grouped by quarter: 1-3 is A, 4-6 is B, 7-9 is C and 10-12 is D.
            Case Is <= 3
                appMese = "A"
            Case 4 To 6
                appMese = "B"
            Case 7 To 9
                appMese = "C"
            Case 10 To 12
                appMese = "D"
            Case Else
                Throw New Exception("ERRORE: Mese non codificato")
        End Select

        ' For example, an order dated August 2010 gives "T" plus "C", which is "TC".
        Return appAnno & appMese

    End Function


    Private Function Marchio(ByRef appProdDettaglio As ProdDettaglio) As String

        Return Box_Logo1(appProdDettaglio)

    End Function

    Private Function Stabilimento(ByRef appProdDettaglio As ProdDettaglio) As String

        ' Every label gets plant code 1, whatever the row.
        Return "1"

    End Function

#End Region





#Region "PreElaborazione"

    ''' <summary>
    ''' This is required by IBaseUtil. No work is done before stamping.
    ''' </summary>
    Public Sub PreElabora(ByRef stamper As PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PreElabora

    End Sub

    ''' <summary> Effettua la Postelaborazione del PDF aggiungendo le immagini </summary>
    ''' <param name="stamper">	stamper utilizzato dall'applicazione chiamante per la produzione del PDF </param>
    ''' <param name="prod">		Oggetto che descrive la riga di produzione glpProduzione da lavorare </param>
    ''' <remarks></remarks>
    Public Sub PostElabora(ByRef stamper As PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PostElabora

        Dim pfcFonts As New InstalledFontCollection

        Dim strModuloLabel As String = ""

        ' Recupero il nome del modulo utilizzato
        PDFdataContext.getCampoTraduzione("PrintPDF", Manager.CFGManager.lblModulo, Manager.CFGManager.LinguaBase, strModuloLabel)


        'Faccio primo gruppo sullo stabilimento e quindi sul modulo
        Select Case prod.GetType.GetProperty(strModuloLabel).GetValue(prod, Nothing)
            ' Nothing is drawn for A0. The template prints as it is.
            Case "A0"
                'Modulo sperimentale.
                'Chi lo ha richiesto si arrangi a fare l'impaginazione

            Case "A5"

                ' Tento l'impaginazione del foglio A5 SOLO SE ho tutti gli elementi
                Try

                    ' The two code halves are joined and uppercased before matching. For
                    ' example, "g" and "t" give "GT", which selects the GT layout below.
                    Dim CodiceArticolo As String = (prod.P035 + prod.P036).ToUpper

                    'Carica un TemplatePDF e disegnalo
                    Dim frameCentroOver As PdfContentByte = stamper.GetOverContent(1)
                    ' Only page 1 is drawn on. Under content is painted beneath the template's
                    ' own graphics, while over content is painted on top of them.
                    Dim frameCentroUnder As PdfContentByte = stamper.GetUnderContent(1)

                    'Scrive F'immagine della Testina per il Box
                    InserisciImmagine(frameCentroOver, Path.Combine(Manager.CFGManager.PathFileImmagine, prod.P068), 173, 277, 39, 20)


                    InserisciImmagine(frameCentroUnder, prod.P037, 12, 276, 27, 24, False)

                    If prod.P068.ToUpper = "HEAD.GIF" Then
                        ' With the HEAD.GIF head image, the P037 background shrinks to 17x17
                        ' so it sits under the smaller head. Any other head gets the full
                        ' 39x24 box.
                        InserisciImmagine(frameCentroUnder, prod.P037, 173, 278, 17, 17, False)
                    Else
                        InserisciImmagine(frameCentroUnder, prod.P037, 170, 276, 39, 24, False)
                    End If

                    'Codice Articolo BLACK
                    PlaceText(frameCentroOver, prod.P035, New Font(Font.HELVETICA, 42, Font.BOLD), 15, 283 + 0, 27, 24, 14, 0, BaseColor.BLACK)

                    'Codice Articolo WHITE
                    PlaceText(frameCentroOver, prod.P036, New Font(Font.HELVETICA, 42, Font.BOLD), 15, 283 + 0, 27, 24, 14, 0, BaseColor.WHITE)

                    'Logo
                    InserisciImmagine(frameCentroOver, prod.P041, 115, 164, 95, 88)

                    'Potenze
                    InserisciImmagine(frameCentroOver, prod.P042, 115, 170, 95, 49)

                    'ComboTW
                    InserisciImmagine(frameCentroOver, prod.P043, 11, 171, 200, 50)

                    ' Only GT, CH, CB and BB have a product-specific layout. Any other code
                    ' still gets every common element drawn after this block.
                    Select Case CodiceArticolo
                        Case "GT", "CH"
                            InserisciImmagine(frameCentroOver, prod.P044, 13, 178, 162, 46)

                            'Stampo il warning su GT Programmato
                            If CodiceArticolo = "GT" AndAlso prod.P078 IsNot Nothing AndAlso prod.P078.Trim <> "" Then
                                ' The warning image is added only for GT rows with a non-blank
                                ' P078. It overlays the area above the product image.
                                InserisciImmagine(frameCentroOver, Path.Combine(Manager.CFGManager.PathFileImmagine, "Giallino.BMP"), 11, 227, 200, 22, False)
                            End If

                        Case "CB", "BB"
                            InserisciImmagine(frameCentroOver, prod.P044, 13, 118, 162, 46)
                            InserisciImmagine(frameCentroOver, prod.P038, 11, 222, 100, 30, False)
                            InserisciImmagine(frameCentroOver, prod.P039, 11, 176, 100, 46, False)
                    End Select

                    'MARCHIO
                    InserisciImmagine(frameCentroOver, prod.P045, 11, 167, 10, 8)

                    'STABILIMENTO
                    InserisciImmagine(frameCentroOver, prod.P002, 15, 39, 10, 8)

                    'MODULO
                    InserisciImmagine(frameCentroOver, prod.P007, 79, 20, 10, 10)

                    'PERIODO DI FABBRICAZIONE
                    InserisciImmagine(frameCentroOver, prod.P006, 130, 39, 22, 10)

                    'IMMAGINE BARCODE
                    InserisciImmagine(frameCentroOver, prod.P061, 12, 82, 100, 30)

                    'Impaginazione del LOGO degli Accessori
                    'Stampo il logo se ci sono accessori 
                    If prod.P056 <> "" Or prod.P058 <> "" Then
                        ' VB treats Nothing as equal to "", so the accessory logo, box and
                        ' line appear only when P056 or P058 actually holds text.
                        InserisciImmagine(frameCentroOver, Path.Combine(Manager.CFGManager.PathFileImmagine, "LOGO_VANNE01.GIF"), 188, 70, 15, 8)
                        InserisciRettangolo(frameCentroUnder, 156, 61, 50, 8, False)
                        InserisciLinea(frameCentroUnder, 156, 55, 205, 55)
                    End If

                Catch ex As Exception
                    ' A failure anywhere in the A5 layout aborts the whole label. The original
                    ' error is kept as the inner exception.
                    Throw New Exception("Errore nell'inserimento delle immagini nel modulo A5", ex)
                End Try

            ' Modules with no layout here are logged, not treated as errors, and the PDF is
            ' left untouched.
            Case Else
                logger.Info("Il modulo " & prod.GetType.GetProperty(strModuloLabel).GetValue(prod, Nothing) & " non è gestito nel PostElabora")

        End Select
    End Sub


    Private Sub InserisciBarcodeEAN13(ByRef appFrame As PdfContentByte, ByVal strBarcode As String _
                                      , ByVal intSinistra As Integer, ByVal intSotto As Integer _
                                      , ByVal intLarghezza As Integer, ByVal intAltezza As Integer _
                                      , ByVal blnScalaImmagine As Boolean, ByVal intRotation As Integer)

        ' The human-readable digits use a size of 12. Baseline equal to Size puts them that
        ' far below the bars, and the bars are three times the size, which is 36.
        Dim barCode As New BarcodeEAN
        barCode.Code = strBarcode
        barCode.CodeType = Barcode.EAN13
        barCode.GuardBars = True
        barCode.Size = 12
        barCode.Baseline = barCode.Size
        barCode.BarHeight = barCode.Size * 3
        barCode.X = 1

        ' Both the bars and the digits are drawn in black.
        Dim imgCodiceArticolo As Image = barCode.CreateImageWithBarcode(appFrame, BaseColor.BLACK, BaseColor.BLACK)
        ' The barcode is always turned 90 degrees before it is placed and stretched to the
        ' given box.
        imgCodiceArticolo.RotationDegrees = 90
        InserisciImmagine(appFrame, imgCodiceArticolo, intSinistra, intSotto, intLarghezza, intAltezza, False)

    End Sub


    ''' <summary> Inserisce le immagini in maniera parametrica. La conversione in punti viene fatta automaticamente </summary>
    ''' <param name="appFrame">			Frame UNDER su cui inserire l'immagine </param>
    ''' <param name="strImmagine">		Percorso immagine da inserire </param>
    ''' <param name="intSinistra">		Distanza del riferimento superiore left dell'immagine dal riferimento left del modulo in mm </param>
    ''' <param name="intSotto">			Distanza del riferimento Inferiore dell'immagine dal riferimento Inferiore del modulo in mm </param>
    ''' <param name="intLarghezza">		Larghezza dell'immagine all'interno del modulo in mm </param>
    ''' <param name="intAltezza">		Altezza dell'immagine all'interno del modulo in mm </param>
    ''' <param name="blnScalaImmagine">	Se TRUE inserisce l'immagine RispettandoIL proporzionamento orginale. Se è FALSE riproporziona l'immagine alla dim specificata </param>
    ''' <remarks></remarks>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByVal strImmagine As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, Optional ByVal blnScalaImmagine As Boolean = True)

        If strImmagine IsNot Nothing Then
            If strImmagine.Trim <> "" Then

                If Manager.CFGManager.Debug Then LogManager.GetLogger("VelvoroBaseUtil").Debug("Inserimento immagine " & strImmagine)

                ' Empty paths, blank paths and missing files are skipped without any error. A
                ' missing image leaves a gap on the label and does not trigger the A5
                ' exception.
                If File.Exists(strImmagine) Then

                    ' The full path: iTextSharp.LGPLv2.Core reads a relative name (PathFileImmagine "Immagini/") as a host.
                    Dim jpg As Image = iTextSharp.text.Image.GetInstance(Path.GetFullPath(strImmagine))
                    'Posizionamento Assoluto dell'immagine
                    jpg.SetAbsolutePosition((intSinistra + 0) * appFattore, (intSotto + 0) * appFattore)
                    'Dimensione dell'immagine
                    If blnScalaImmagine Then
                        ' ScaleToFit keeps the original aspect ratio inside the box, so one
                        ' side may come out smaller than asked.
                        jpg.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
                    Else
                        ' ScaleAbsolute stretches the image to exactly the box, even if that
                        ' distorts it.
                        jpg.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
                    End If
                    'Inserimento immagine nel layer passato
                    appFrame.AddImage(jpg)

                End If

            End If
        End If
    End Sub

    ''' <summary> Inserisce un rettangolo parametrico. La conversione in punti viene fatta automaticamente </summary>
    ''' <param name="appFrame">					Frame UNDER su cui inserire il rettangolo </param>
    ''' <param name="intSinistra">				Distanza del riferimento superiore left del rettangolo dal riferimento left del modulo in mm </param>
    ''' <param name="intSotto">					Distanza del riferimento inferiore del rettangolo dal riferimento inferiore del modulo in mm </param>
    ''' <param name="intLarghezza">				Larghezza del rettangolo all'interno del modulo in mm </param>
    ''' <param name="intAltezza">				Altezza del rettangolo all'interno del modulo in mm </param>
    ''' <param name="blnRettangoloAngoliRetti">	Se TRUE il rettangolo sarà con vertici a 90 gradi, altrimenti con vertici arrotondati </param>
    ''' <remarks></remarks>
    Private Sub InserisciRettangolo(ByRef appFrame As PdfContentByte, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnRettangoloAngoliRetti As Boolean)

        'Posizionamento Assoluto del rettangolo
        appFrame.SetColorStroke(BaseColor.BLACK)
        appFrame.SetLineWidth(1)
        ' Position and size are scaled by appFattore, but the corner radius of 5 and the line
        ' width of 1 are used as raw PDF units.
        appFrame.RoundRectangle((intSinistra + 0) * appFattore, (intSotto + 0) * appFattore, intLarghezza * appFattore, intAltezza * appFattore, 5)
        appFrame.Stroke()

    End Sub

    ''' <summary> Inserisce una riga tra 2 punti parametrici. La conversione in punti viene fatta automaticamente </summary>
    ''' <param name="appFrame">			Frame UNDER su cui inserire la riga tra 2 punti </param>
    ''' <param name="intX_A">			Distanza del punto A dal riferimento left del modulo in mm </param>
    ''' <param name="intY_A">			Distanza del punto A dal riferimento inferiore del modulo in mm </param>
    ''' <param name="intX_B">			Distanza del punto B dal riferimento left del modulo in mm </param>
    ''' <param name="intY_B">			Distanza del punto B dal riferimento inferiore del modulo in mm </param>
    ''' <remarks></remarks>
    Private Sub InserisciLinea(ByRef appFrame As PdfContentByte, ByVal intX_A As Integer, ByVal intY_A As Integer, ByVal intX_B As Integer, ByVal intY_B As Integer)

        'Positionamento
        appFrame.SetColorStroke(BaseColor.BLACK)
        appFrame.SetLineWidth(1)
        appFrame.MoveTo(intX_A * appFattore, intY_A * appFattore)
        appFrame.LineTo(intX_B * appFattore, intY_B * appFattore)
        appFrame.Stroke()

    End Sub


    ''' <summary> Inserisce le immagini in maniera parametrica. La conversione in punti viene fatta automaticamente </summary>
    ''' <param name="appFrame">			Frame UNDER su cui inserire l'immagine </param>
    ''' <param name="ImgImmagine">		Percorso immagine da inserire </param>
    ''' <param name="intSinistra">		Distanza del riferimento superiore left dell'immagine dal riferimento left del modulo in mm </param>
    ''' <param name="intSotto">			Distanza del riferimento Inferiore dell'immagine dal riferimento Inferiore del modulo in mm </param>
    ''' <param name="intLarghezza">		Larghezza dell'immagine all'interno del modulo in mm </param>
    ''' <param name="intAltezza">		Altezza dell'immagine all'interno del modulo in mm </param>
    ''' <param name="blnScalaImmagine">	Se TRUE inserisce l'immagine RispettandoIL proporzionamento orginale. Se è FALSE riproporziona l'immagine alla dim specificata </param>
    ''' <remarks></remarks>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByRef ImgImmagine As Image, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, Optional ByVal blnScalaImmagine As Boolean = True)


        ' This is the caller's own Image object, not a copy. Position and scale are set on it,
        ' so reusing one instance for a second placement moves the first one too.
        Dim jpg As Image = ImgImmagine
        'Posizionamento Assoluto dell'immagine
        jpg.SetAbsolutePosition((intSinistra + 0) * appFattore, (intSotto + 0) * appFattore)
        'Dimensione dell'immagine
        If blnScalaImmagine Then
            jpg.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
        Else
            jpg.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
        End If

        'Inserimento immagine nel layer passato
        appFrame.AddImage(jpg)

    End Sub

    ''' <summary> Effettua lo stamping di un testo all'interno dell'area specificata.
    ''' I vaori delle coordinate vengono convertiti in punti automaticamente
    ''' </summary>
    ''' <param name="pdfContentByte">	PdfContentByte dell'over o dell'under del modulo </param>
    ''' <param name="StrText">			Valore del testo da stampare </param>
    ''' <param name="Fntfont">			Parametri del font </param>
    ''' <param name="lowerLeftx">		X in mm del punto left inferiore del riquadro contenente il testo </param>
    ''' <param name="lowerLefty">		Y in mm del punto left inferiore del riquadro contenente il testo </param>
    ''' <param name="upperRightx">		X in mm del punto left inferiore del riquadro contenente il testo </param>
    ''' <param name="upperRighty">		Y in mm del punto left inferiore del riquadro contenente il testo </param>
    ''' <param name="Leading">			Se le linee sono più di una indica la spaziatura tra le linee </param>
    ''' <param name="Alignment">		Allineamento del testo. Accetta:
    ''' Orizzontali=Element.ALIGN_LEFT,Element.ALIGN_CENTER,Element.ALIGN_RIGHT,Element.ALIGN_JUSTIFIED
    ''' Verticali=Element.ALIGN_MIDDLE,Element.ALIGN_TOP,Element.ALIGN_BOTTOM,Element.ALIGN_BASELINE</param>
    ''' <param name="appColor">			Colore del testo</param>
    ''' <remarks></remarks>
    Private Sub PlaceText(ByRef pdfContentByte As iTextSharp.text.pdf.PdfContentByte _
                                         , ByVal StrText As String _
                                         , ByRef Fntfont As iTextSharp.text.Font _
                                         , ByVal lowerLeftx As Single _
                                         , ByVal lowerLefty As Single _
                                         , ByVal upperRightx As Single _
                                         , ByVal upperRighty As Single _
                                         , ByVal Leading As Single _
                                         , ByVal Alignment As Integer _
                                         , ByVal appColor As BaseColor)

        pdfContentByte.SetColorFill(appColor)
        ' The text is written as a single line anchored at the lower-left point with no
        ' rotation. It does not wrap or get clipped to the upper-right corner. An alignment of
        ' 0 means left-aligned.
        ColumnText.ShowTextAligned(pdfContentByte, Alignment, New Phrase(StrText, Fntfont), (lowerLeftx + 0) * appFattore, (lowerLefty + 0) * appFattore, 0)

    End Sub

    ''' <summary> Restituisce la data di produzione dell'articolo </summary>
    ''' <param name="appProdDettaglio">	Riga del prodotto da analizzare </param>
    ''' <returns>				La data di produzione della riga </returns>
    ''' <remarks></remarks>
    Private Function DataOrdine(ByRef appProdDettaglio As ProdDettaglio) As Date

        ' The R004 value is converted implicitly to Date. A value that cannot be read as a
        ' date throws here, and so does the period code built from it.
        Return GetValoreProprietaRiga(appProdDettaglio, "R004")

    End Function

    Private Function Articolo_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        ' The _L6 texts are filled only for CH and GT accessory types. Every other type gets
        ' an empty string, so its fields print blank.
        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return "N°: " & CodiceArticolo(appProdDettaglio)
            Case Else
                Return ""
        End Select

    End Function


    Private Function XX_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return BoxLabel_Tipo_ACC(appProdDettaglio)
            Case Else
                Return ""
        End Select

    End Function

    Private Function Testo1_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return TypeArticolo_L6(appProdDettaglio)
            Case Else
                Return ""
        End Select

    End Function

    Private Function Testo2_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return Testo2Burner_L6(appProdDettaglio)
            Case Else
                Return ""
        End Select

    End Function

    Private Function Testo3_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return Testo3Burner_L6(appProdDettaglio)
            Case Else
                Return ""
        End Select

    End Function

    Private Function Testo4_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return Testo4Sx_L6(appProdDettaglio)
            Case Else
                Return ""
        End Select

    End Function


    Private Function OF_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                ' The serial is padded or cut to exactly 8 characters. "1234" becomes
                ' "00001234", and "123456789" keeps its last eight characters, "23456789".
                Return NumeroOrdine(appProdDettaglio) & " - " & AnnoCodificato(appProdDettaglio) & " - " & Right(Matricola(appProdDettaglio).PadLeft(8, "0"), 8)
            Case Else
                Return ""
        End Select

    End Function

    Private Function Memo2_L6(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "GT"
                ' This memo comes from article field A124 and only for GT. CH gets nothing.
                Return GetValoreProprietaArticolo(appProdDettaglio, "A124")
            Case Else
                Return ""
        End Select

    End Function

    Private Function Consumo(ByRef appProdDettaglio As ProdDettaglio) As String

        ' Consumo and BOX_Text5 work the opposite way from the _L6 texts: they are empty for
        ' CH and GT and filled for all other types.
        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return ""
            Case Else
                Return GetValoreProprietaArticolo(appProdDettaglio, "A017")
        End Select

    End Function

    Private Function BOX_Text5(ByRef appProdDettaglio As ProdDettaglio) As String

        Select Case BoxLabel_Tipo_ACC(appProdDettaglio)
            Case "CH", "GT"
                Return ""
            Case Else
                Return GetValoreProprietaArticolo(appProdDettaglio, "A019")
        End Select

    End Function

#End Region

End Class


Public Class Certificazione
    ''' <summary>
    ''' The members have explicit numbers, so new certifications belong at the end to keep the
    ''' existing values unchanged.
    ''' </summary>
    Enum TipoCertificazione
        CE = 0
        VDE = 1
        GS = 2
        ACID = 3
        IP25 = 4
        NERO = 5
        UL = 6
        IMQ = 7
        CSV = 8
        RECY = 9
        RECYWEEE = 10
        ENERGYSTAR = 11
        IMQGS = 12
        ETLC = 13
        ETLUS = 14
        ETLCUS = 15
        IP24 = 16
        ELX = 17
        ETL = 18
        IPX5 = 19
        IPX4 = 20
        NF = 21
        ETLSANITATION = 22
        ETLSAFETY = 23
        SVGW = 24
        SEMKO = 25
    End Enum

    Private mTipoCertificazione As TipoCertificazione
    Private mCarattere As String
    Public ReadOnly Property TipoCert() As TipoCertificazione
        Get
            Return mTipoCertificazione
        End Get
    End Property
    Public ReadOnly Property Carattere() As String
        Get
            Return mCarattere
        End Get
    End Property

    Public Sub New(ByVal appCert As TipoCertificazione)
        mTipoCertificazione = appCert

        ' Every ETL variant except SANITATION shares the symbol Q. Any character changed here
        ' must also be changed in the string constructor, or the two ways of building a mark
        ' will disagree.
        Select Case appCert
            Case TipoCertificazione.ACID
                mCarattere = "D"
            Case TipoCertificazione.CE
                mCarattere = "A"
            Case TipoCertificazione.CSV
                mCarattere = "J"
            Case TipoCertificazione.VDE
                mCarattere = "B"
            Case TipoCertificazione.ELX
                mCarattere = "S"
            Case TipoCertificazione.ENERGYSTAR
                mCarattere = "M"
            Case TipoCertificazione.ETL
                mCarattere = "Q"
            Case TipoCertificazione.ETLC
                mCarattere = "Q"
            Case TipoCertificazione.ETLCUS
                mCarattere = "Q"
            Case TipoCertificazione.ETLUS
                mCarattere = "Q"
            Case TipoCertificazione.ETLSAFETY
                mCarattere = "Q"
            Case TipoCertificazione.ETLSANITATION
                mCarattere = "T"
            Case TipoCertificazione.GS
                mCarattere = "C"
            Case TipoCertificazione.IMQ
                mCarattere = "I"
            Case TipoCertificazione.IMQGS
                mCarattere = "N"
            Case TipoCertificazione.IP24
                mCarattere = "R"
            Case TipoCertificazione.IP25
                mCarattere = "E"
            Case TipoCertificazione.IPX4
                mCarattere = "W"
            Case TipoCertificazione.IPX5
                mCarattere = "U"
            Case TipoCertificazione.NERO
                mCarattere = "G"
            Case TipoCertificazione.RECY
                mCarattere = "K"
            Case TipoCertificazione.RECYWEEE
                mCarattere = "L"
            Case TipoCertificazione.UL
                mCarattere = "H"
            Case TipoCertificazione.NF
                mCarattere = "X"
            Case TipoCertificazione.SVGW
                mCarattere = "Y"
            Case TipoCertificazione.SEMKO
                mCarattere = "Z"
            Case Else
                mCarattere = ""
        End Select
    End Sub


    ''' <summary>
    ''' Names are matched exactly and case-sensitively. Only the names listed here are
    ''' recognised, so ACID, NERO, UL, CSV, RECY, RECYWEEE, ENERGYSTAR and ELX can only be
    ''' created from the enum.
    ''' </summary>
    Public Sub New(ByVal strValoreCliente As String)
        Select Case strValoreCliente
            Case "CE"
                mTipoCertificazione = TipoCertificazione.CE
                mCarattere = "A"
            Case "IMQ"
                mTipoCertificazione = TipoCertificazione.IMQ
                mCarattere = "I"
            Case "VDE"
                mTipoCertificazione = TipoCertificazione.VDE
                mCarattere = "B"
            Case "M1"
                mTipoCertificazione = TipoCertificazione.GS
                ' M1 maps to the GS type but prints two symbols, the VDE character followed by
                ' the GS character.
                mCarattere = "BC"
            Case "GS"
                mTipoCertificazione = TipoCertificazione.GS
                mCarattere = "C"
            Case "IMQ-GS"
                mTipoCertificazione = TipoCertificazione.IMQGS
                mCarattere = "N"
            ' The plain name ETL maps to the ETLC type, not to the ETL member. Both give the
            ' same Q symbol.
            Case "ETL"
                mTipoCertificazione = TipoCertificazione.ETLC
                mCarattere = "Q"
            Case "ETL C"
                mTipoCertificazione = TipoCertificazione.ETLC
                mCarattere = "Q"
            Case "ETL US"
                mTipoCertificazione = TipoCertificazione.ETLUS
                mCarattere = "Q"
            Case "ETL C&US"
                mTipoCertificazione = TipoCertificazione.ETLCUS
                mCarattere = "Q"
            Case "ETL SANITATION"
                mTipoCertificazione = TipoCertificazione.ETLSANITATION
                mCarattere = "T"
            Case "ETL SAFETY"
                mTipoCertificazione = TipoCertificazione.ETLSAFETY
                mCarattere = "Q"
            Case "IP25"
                mTipoCertificazione = TipoCertificazione.IP25
                mCarattere = "E"
            Case "IP24"
                mTipoCertificazione = TipoCertificazione.IP24
                mCarattere = "R"
            Case "IPX4"
                mTipoCertificazione = TipoCertificazione.IPX4
                mCarattere = "W"
            Case "IPX5"
                mTipoCertificazione = TipoCertificazione.IPX5
                mCarattere = "U"
            Case "NF"
                mTipoCertificazione = TipoCertificazione.NF
                mCarattere = "X"
            Case "SVGW"
                mTipoCertificazione = TipoCertificazione.SVGW
                mCarattere = "Y"
            Case "SEMKO"
                mTipoCertificazione = TipoCertificazione.SEMKO
                mCarattere = "Z"
            ' An unrecognised name still reports the CE type but has no symbol character.
            ' Callers must test Carattere for empty, not TipoCert, to know whether anything
            ' prints.
            Case Else
                mTipoCertificazione = TipoCertificazione.CE
                mCarattere = ""
        End Select
    End Sub

End Class

Public Class ProprietaCampi
    ''' <summary> Campo del portawindow da controllare </summary>
    Public Campo As String
    ''' <summary> Descrizione del campo </summary>
    Public Descrizione As String
    ''' <summary> Tabella del campo </summary>
    ''' <remarks> Va riempito solo se il valore del campo non dipende dagli attributi di configurazione.
    ''' Viene utilizzato nella maschera del codice cliente per chiedere all'utente i valori di sostituzione.
    ''' es: Tabella TabelleColori Codici cliente, Campo DescrizioneColoreCliente.
    ''' se si vuole utilizzare un campo dei dati principali, allora si mette qui la label che identifica il campo da prendere e in
    ''' tutti i parametri che iniziano con CampoOrigineNN il nome del campo</remarks>
    Public TabellaOrigine As String
    ''' <summary> Campo da utilizzare come origine per conoscere una delle proprietà che possono andare in un portawindow </summary>
    Public CampoOrigine As String

    Public Sub New(ByVal Campo As String, ByVal Descrizione As String,
                    ByVal TabellaOrigine As String, ByVal CampoOrigine As String)

        Me.Campo = Campo
        Me.Descrizione = Descrizione
        Me.TabellaOrigine = TabellaOrigine
        Me.CampoOrigine = CampoOrigine


    End Sub

    ''' <summary> Controlla se la propriatà è fissa e non proviene da qualche tabella </summary>
    ''' <returns>True se la proprietà è fissa, false se proviene da una tabella</returns>
    ''' <remarks></remarks>
    Public Function isSpeciale() As Boolean
        ' In VB, Nothing compares equal to String.Empty, so a TabellaOrigine left as Nothing
        ' also counts as fixed.
        Return Me.TabellaOrigine = String.Empty
    End Function

End Class
Public Class Societa
    Public Codice As String
    Public Descrizione As String
    Public Marchio As String

    Public Sub New(ByVal Codice As String, ByVal Descrizione As String, ByVal Marchio As String)
        Me.Codice = Codice
        Me.Descrizione = Descrizione
        Me.Marchio = Marchio
    End Sub

End Class
