Imports iTextSharp.text.pdf
Imports log4net

Partial Public Class EvdafenBaseUtil
     Implements IBaseUtil

    ''' <summary>
    ''' Every template position and size is given in millimetres and multiplied by this factor into
    ''' PDF page units. For example, a 20 mm box height becomes 20 * 2.8417163, about 56.83.
    ''' </summary>



    Private Function BarcodeCodiceI2of5(ByRef appProdDettaglio As ProdDettaglio) As String

        ' The customer type is chosen from article property A002. Only WHIRLPOOL returns the
        ' customer article code; every other type gets "".
        Dim appDefCliente As New EvdafenNuovaRigaProduzioneImpl.TipologiaCliente
        Select Case appDefCliente.getTipoCliente(GetValoreProprietaArticolo(appProdDettaglio, "A002"))
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.EVDAFEN
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.ELBACP
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WHIRLPOOL
                Return CodiceArticoloCliente(appProdDettaglio)
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXNORO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WELVIVIO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXRIDEX
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.FISHER
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.LANREBEX
                Return ""
            Case Else
                Return ""
        End Select
    End Function
    Private Function BarcodeMatricolaCodice128(ByRef appProdDettaglio As ProdDettaglio) As String

        Dim appDefCliente As New EvdafenNuovaRigaProduzioneImpl.TipologiaCliente
        Select Case appDefCliente.getTipoCliente(GetValoreProprietaArticolo(appProdDettaglio, "A002"))
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.EVDAFEN
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.ELBACP
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WHIRLPOOL
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXNORO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WELVIVIO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXRIDEX
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.FISHER
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.LANREBEX
                Return ""
            Case Else
                Return ""
        End Select
    End Function


#Region "Stringa di produzione"

    Private Function ModelLabel(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appModello As String = Modello(appProdDettaglio)
        ' GetValoreProprietaArticolo may return Nothing; = "" is also True for Nothing in VB, so
        ' no prefix is printed then.
        If appModello = "" Then
            Return ""
        Else
            Return "Model: " & appModello
        End If
    End Function
    Private Function Modello(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A009")
    End Function
    Private Function TypeLabel(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appType As String = [Type](appProdDettaglio)
        If appType = "" Then
            Return ""
        Else
            Return "TYPE: " & appType
        End If
    End Function
    Private Function [Type](ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A058")
    End Function

    Private Function MatricolaLabel(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appMatricola As String = Matricola(appProdDettaglio)
        If appMatricola = "" Then
            Return ""
        Else
            Return "S/N: " & appMatricola
        End If
    End Function

    Private Function CodiceLabel(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appCodice As String = CodiceArticolo(appProdDettaglio)
        If appCodice = "" Then
            Return ""
        Else
            Return "CPF: " & appCodice
        End If
    End Function

    Private Function ValoriElettrici(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Missing parts are not dropped. For example, "230V", "" and "2000W" give "230V  2000W"
        ' with a double space.
        Return Voltaggio(appProdDettaglio) & " " & Frequenza(appProdDettaglio) & " " & Potenza(appProdDettaglio)
    End Function

    Private Function Voltaggio(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A031")
    End Function

    Private Function Frequenza(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A032")
    End Function

    Private Function Potenza(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A033")
    End Function
#End Region

    Private Function BarcodeMatricola3D9(ByRef appProdDettaglio As ProdDettaglio) As String
        ' The serial is wrapped in asterisks, for example "123" becomes "*123*". An empty serial
        ' still yields "**".
        Return "*" & Matricola(appProdDettaglio) & "*"
    End Function


#Region "Detail"

    ''' <summary>
    ''' Pre elaborazione stampa fustella
    ''' </summary>
    ''' <param name="stamper">Stamper con cui inserire le immagini</param>
    ''' <param name="prod">Proprieta' della riga di produzione (immagini, codice etc..)</param>
    Public Sub PreElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PreElabora
        Dim cbOver As PdfContentByte = stamper.GetOverContent(1)
        ' The P023 barcode goes on the under content, so the template drawing covers it where they
        ' overlap. It is drawn on every sticker before the per-element images.
        Dim cbUnder As PdfContentByte = stamper.GetUnderContent(1)

        'Inserimento dei barcode per la prestampa (devono essere stampati su tutte le fustelle)
        InserisciBarcode128(cbUnder, prod.P023, 180, 105, 80, 20, True, 90)

    End Sub

    ''' <summary>
    ''' 'Dopo elaborazione stampa fustella
    ''' </summary>
    ''' <param name="stamper">Stamper con cui inserire le immagini</param>
    ''' <param name="prod">Proprieta' della riga di produzione (immagini, codice etc..)</param>
    Public Sub PostElabora(ByRef stamper As iTextSharp.text.pdf.PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PostElabora

        Dim blnLogo As Boolean
        Dim appfrm As PdfContentByte
        Dim appElement As PrintImmagine
        Dim cbOver As PdfContentByte = stamper.GetOverContent(1)
        Dim cbUnder As PdfContentByte = stamper.GetUnderContent(1)

        ' A non-empty P050 switches the logo set. P050 is printed only when it is set, while P065,
        ' P067 and the conditional (Posizione 2) customer labels are printed only when it is
        ' empty.
        If prod.P050 IsNot Nothing AndAlso prod.P050 <> "" Then
            blnLogo = True
        Else
            blnLogo = False
        End If

        ' Elements are drawn in list order, so a later element in the same layer covers an earlier
        ' one. The list must be filled before PostElabora runs.
        For Each appElement In imgElenco

            ' Layout 1 draws under the template page content; any other value draws on top of it.
            If appElement.Layout = 1 Then
                appfrm = cbUnder
            Else
                appfrm = cbOver
            End If

            Dim blnApplicaScala As Boolean
            ' Only Scala = 1 keeps the aspect ratio. Every other value stretches the image to the
            ' box.
            If appElement.Scala = 1 Then
                blnApplicaScala = True
            Else
                blnApplicaScala = False
            End If

            Dim strProprieta, strValore, strAlternativa As String
            Dim objValoreProprieta As Object

            strProprieta = Trim(appElement.Campo)
            ' Campo, once trimmed, must name a public property of the row type, matched
            ' case-sensitively. Its value chooses the image file or barcode text for this element.
            objValoreProprieta = prod.GetType().GetProperty(strProprieta).GetValue(prod, Nothing)
            If objValoreProprieta Is Nothing Then
                strValore = ""
            Else
                strValore = CStr(objValoreProprieta)
            End If

            objValoreProprieta = appElement.Alternativa
            If objValoreProprieta Is Nothing Then
                strAlternativa = ""
            Else
                strAlternativa = CStr(objValoreProprieta)
            End If

            ' Fields not listed here are ignored, even when the template has an element for them.
            Select Case strProprieta
                Case "P040", "P043", "P044", "P064" 'etichette cliente evdafen CP
                    Select Case appElement.Posizione
                        ' Posizione 1, 3 and 4 always print; values outside 1 to 4 print nothing.
                        Case 1, 3, 4 'Fissa
                            InserisciImmagine(appfrm, System.IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strValore), strAlternativa, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)
                        Case 2 'condizionale
                            If blnLogo = False Then
                                InserisciImmagine(appfrm, System.IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strValore), strAlternativa, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)
                            End If
                    End Select

                Case "P039"
                    Select Case appElement.Posizione
                        Case 1 'immagine
                            InserisciBarcodeEAN13(appfrm, strValore, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)
                        Case 2 'condizionale immagine solo se il cliente è evdafen
                            ' In VB, = treats Nothing as equal to "", so a null P103 also lets
                            ' this barcode print.
                            If prod.P103 = "" Then
                                InserisciBarcodeEAN13(appfrm, strValore, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)
                            End If
                    End Select

                Case "P103"
                    InserisciImmagine(appfrm, System.IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strValore), strAlternativa, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)

                Case "P065", "P067"
                    If blnLogo = False Then
                        InserisciImmagine(appfrm, System.IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strValore), strAlternativa, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)
                    End If
                ' P050 holds the logo file name itself, so it prints from its own value only when
                ' it is set.
                Case "P050"
                    If blnLogo = True Then
                        InserisciImmagine(appfrm, System.IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strValore), strAlternativa, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)
                    End If

                Case "P051", "P063", "P045", "P095", "P096", "P097", "P098", "P099", "P100", "P101", "P102" 'etichette energy label
                    InserisciImmagine(appfrm, System.IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strValore), strAlternativa, appElement.Sinistra, appElement.Sotto, appElement.Larghezza, appElement.Altezza, blnApplicaScala, appElement.Rotazione)

            End Select
        Next

    End Sub

   
#End Region


#Region "Funzioni di ricerca valore"

    ''' <summary>
    ''' Ritorna il valore della proprieta' della riga di dettaglio
    ''' </summary>
    ''' <param name="appProdDettaglio">Riga dettaglio di produzione</param>
    ''' <param name="strProprieta">nome della proprieta' da ritornare</param>
    ''' <returns>Il valore della proprieta'</returns>
    Private Function GetValoreProprietaRiga(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        Dim appProdRiga As ProdRiga = appProdDettaglio.ProdRiga

        If (appProdRiga Is Nothing) Then
            Return ""
        End If
        ' A missing row or a Nothing value both come back as "", so callers only have to test for
        ' empty.
        Return If(getValore(appProdRiga, strProprieta), "")
    End Function

#End Region

#Region "Inserimento immagini"

    ''' <summary>
    ''' Inserisce un'immagini sullo schema richiamando la routine per
    ''' l'inserimento di una immagine gia istanziata
    ''' </summary>
    ''' <param name="appFrame">Frame su cui inserire l'immagine</param>
    ''' <param name="strImmagine">Percorso dell'immagine da inserire</param>
    ''' <param name="strImmagineAlternativa">Percorso dell'immagine alternativa da inserire</param>
    ''' <param name="intSinistra">Coordinata sinistra del box contenente l'immagine</param>
    ''' <param name="intSotto">Coordinata inferiore del box contenente l'immagine</param>
    ''' <param name="intLarghezza">Larghezza del box contenente l'immagine</param>
    ''' <param name="intAltezza">Altezza del box contenente l'immagine</param>
    ''' <param name="blnScalaImmagine">
    ''' Indica se scalare l'immagine, TRUE la scala ponendola all'interno del box
    ''' tenendo conto del rapporto di proporzione, mantenendo
    ''' l'immagine tutta nel box
    ''' FALSE indica di stampare l'immagine dentro il box senza alcun rapporto di scala
    ''' </param>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, _
                                    ByVal strImmagine As String, _
                                    ByVal strImmagineAlternativa As String, _
                                    ByVal intSinistra As Integer, ByVal intSotto As Integer, _
                                    ByVal intLarghezza As Integer, ByVal intAltezza As Integer, _
                                    ByVal blnScalaImmagine As Boolean, ByVal Rotazione As Integer)

        Dim image As iTextSharp.text.Image
        Dim path As String = ""

        If strImmagine Is Nothing OrElse strImmagine.Trim = "" Then

            Return

        End If

        If Manager.CFGManager.Debug Then LogManager.GetLogger("EvdafenBaseUtil").Debug("Inserimento immagine " & strImmagine)
        ' The lookup order is the main file, then Alternativa under the image folder, then the
        ' debug image. The first one that exists is used.
        If System.IO.File.Exists(strImmagine) Then
            path = strImmagine
        Else
            ' strImmagineAlternativa must not be Nothing or Trim throws here. PostElabora passes
            ' "" when Alternativa is null.
            If (strImmagineAlternativa.Trim <> "") Then
                strImmagine = System.IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strImmagineAlternativa)
            End If
            ' When Alternativa is blank this checks the same path again, so the method falls
            ' through to the debug branch.
            If System.IO.File.Exists(strImmagine) Then
                path = strImmagine
            Else
                path = ""
                ' In debug mode the debug image replaces a missing file only when a file name was
                ' actually given. A blank field makes Path.Combine return the image folder itself,
                ' so that case still prints nothing.
                If (Manager.CFGManager.Debug And strImmagine.Trim <> "" And strImmagine.Trim <> Manager.CFGManager.PathFileImmagine) Then
                    path = Manager.CFGManager.ImmagineDebug
                Else
                    path = ""

                End If

            End If
        End If

        ' With DebugStampaImmagineTest set, the debug image fills every box that found no file,
        ' even for blank fields. It is stretched and unrotated so the box outline is shown
        ' exactly.
        If (Manager.CFGManager.DebugStampaImmagineTest And path = "") Then
            path = Manager.CFGManager.ImmagineDebug
            blnScalaImmagine = False
            Rotazione = 0
        End If

        If path <> "" Then

            ' The full path: iTextSharp.LGPLv2.Core reads a relative name (PathFileImmagine "Immagini/") as a host.
            image = iTextSharp.text.Image.GetInstance(System.IO.Path.GetFullPath(path))

            If Rotazione <> 0 Then
                ' Rotation is applied before positioning and scaling, so the box is filled by the
                ' rotated image.
                image.RotationDegrees = Rotazione
            End If

            ' Images loaded from file are shifted 1 mm right and 3 mm up from the template box.
            ' For example, Sinistra 10 and Sotto 20 give (11 * 2.8417163, 23 * 2.8417163), about
            ' (31.26, 65.36).
            image.SetAbsolutePosition((intSinistra + 1) * appFattore, (intSotto + 3) * appFattore)

            If blnScalaImmagine = True Then
                image.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
            Else
                image.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
            End If

            appFrame.AddImage(image)

        End If

    End Sub

    ''' <summary>
    ''' Inserisce un'immagini sullo schema, deve comunque essere usata
    ''' solo per la stampa delle fustella nei software gestionali 
    ''' invece di ricostruire ogni volta gli stessi elementi da inserire 
    ''' direttamente sul modello di produzione questa routine permette 
    ''' di ottimizzare le risorse
    ''' </summary>
    ''' <param name="appFrame">Frame su cui inserire l'immagine</param>
    ''' <param name="imgImmagine">Immagine da inserire</param>
    ''' <param name="intSinistra">Coordinata sinistra del box contenente l'immagine</param>
    ''' <param name="intSotto">Coordinata inferiore del box contenente l'immagine</param>
    ''' <param name="intLarghezza">Larghezza del box contenente l'immagine</param>
    ''' <param name="intAltezza">Altezza del box contenente l'immagine</param>
    ''' <param name="blnScalaImmagine">
    ''' Indica se scalare l'immagine, TRUE la scala ponendola all'interno del box
    ''' tenendo conto del rapporto di proporzione, mantenendo
    ''' l'immagine tutta nel box
    ''' FALSE indica di stampare l'immagine dentro il box senza alcun rapporto di scala
    ''' </param>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, _
                                   ByRef imgImmagine As iTextSharp.text.Image, _
                                   ByVal intSinistra As Integer, ByVal intSotto As Integer, _
                                   ByVal intLarghezza As Integer, ByVal intAltezza As Integer, _
                                   ByVal blnScalaImmagine As Boolean)

        Dim img As iTextSharp.text.Image

        ' img refers to the caller's Image object, so the position and scale set here stay on that
        ' object.
        img = imgImmagine
        ' Prebuilt images such as barcodes are shifted 1 mm right and 1 mm up, not 3 mm up like
        ' file images. Keep this in mind when lining barcodes up with other elements.
        img.SetAbsolutePosition((intSinistra + 1) * appFattore, (intSotto + 1) * appFattore)

        If blnScalaImmagine = True Then
            img.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
        Else
            img.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
        End If

        'Add the image to the frame. 
        appFrame.AddImage(img)

    End Sub

    ''' <summary>
    ''' Inserisce un barcode EAN13 nella posizione indicata
    ''' </summary>
    ''' <param name="appFrame">Frame su cui inserire l'immagine</param>
    ''' <param name="strBarcode">Codice da inserire convertito nell'immagine</param>
    ''' <param name="intSinistra">Coordinata sinistra del box contenente l'immagine</param>
    ''' <param name="intSotto">Coordinata inferiore del box contenente l'immagine</param>
    ''' <param name="intLarghezza">Larghezza del box contenente l'immagine</param>
    ''' <param name="intAltezza">Altezza del box contenente l'immagine</param>
    ''' <param name="blnScalaImmagine">
    ''' Indica se scalare l'immagine, TRUE la scala ponendola all'interno del box
    ''' tenendo conto del rapporto di proporzione, mantenendo
    ''' l'immagine tutta nel box
    ''' FALSE indica di stampare l'immagine dentro il box senza alcun rapporto di scala
    ''' </param>
    Private Sub InserisciBarcodeEAN13(ByRef appFrame As PdfContentByte, _
                                       ByVal strBarcode As String, _
                                       ByVal intSinistra As Integer, ByVal intSotto As Integer, _
                                       ByVal intLarghezza As Integer, ByVal intAltezza As Integer, _
                                       ByVal blnScalaImmagine As Boolean, ByVal intRotation As Integer)

        ' Only a 13-character code is drawn; any other length leaves the box empty without an
        ' error. Digits and the check digit are not verified here.
        If strBarcode.Length = 13 Then
            Dim ean13 As New iTextSharp.text.pdf.BarcodeEAN()
            ean13.Code = strBarcode
            ean13.CodeType = iTextSharp.text.pdf.BarcodeEAN.EAN13
            ean13.GuardBars = True
            ean13.Size = 12
            ' Text size and baseline are both 12, and bar height is three times the size (36).
            ' Bars and text are both drawn in black.
            ean13.Baseline = ean13.Size
            ean13.BarHeight = ean13.Size * 3
            ean13.X = 1.0F

            Dim immagine As iTextSharp.text.Image = ean13.CreateImageWithBarcode(appFrame, iTextSharp.text.BaseColor.BLACK, iTextSharp.text.BaseColor.BLACK)

            immagine.RotationDegrees = intRotation
            ' The barcode is always stretched to the box, whatever blnScalaImmagine says.
            InserisciImmagine(appFrame, immagine, intSinistra, intSotto, intLarghezza, intAltezza, False)

        End If

    End Sub

    ''' <summary>
    ''' Inserisce un barcode 128 nella posizione indicata
    ''' </summary>
    ''' <param name="appFrame">Frame su cui inserire l'immagine</param>
    ''' <param name="strBarcode">Codice da inserire convertito nell'immagine</param>
    ''' <param name="intSinistra">Coordinata sinistra del box contenente l'immagine</param>
    ''' <param name="intSotto">Coordinata inferiore del box contenente l'immagine</param>
    ''' <param name="intLarghezza">Larghezza del box contenente l'immagine</param>
    ''' <param name="intAltezza">Altezza del box contenente l'immagine</param>
    ''' <param name="blnScalaImmagine">
    ''' Indica se scalare l'immagine, TRUE la scala ponendola all'interno del box
    ''' tenendo conto del rapporto di proporzione, mantenendo
    ''' l'immagine tutta nel box
    ''' FALSE indica di stampare l'immagine dentro il box senza alcun rapporto di scala
    ''' </param>
    Private Sub InserisciBarcode128(ByRef appFrame As PdfContentByte, _
                                   ByVal strBarcode As String, _
                                   ByVal intSinistra As Integer, ByVal intSotto As Integer, _
                                   ByVal intLarghezza As Integer, ByVal intAltezza As Integer, _
                                   ByVal blnScalaImmagine As Boolean, ByVal intRotation As Integer)
        ' strBarcode must not be Nothing. An empty code draws nothing.
        If strBarcode.Length > 0 Then
            Dim barcode As New iTextSharp.text.pdf.Barcode128()

            barcode.Code = strBarcode
            barcode.CodeType = iTextSharp.text.pdf.Barcode.CODE128
            barcode.GuardBars = True
            barcode.Size = 12
            barcode.Baseline = barcode.Size
            barcode.BarHeight = barcode.Size * 3
            barcode.X = 1.0F

            Dim immagine As iTextSharp.text.Image = barcode.CreateImageWithBarcode(appFrame, iTextSharp.text.BaseColor.BLACK, iTextSharp.text.BaseColor.BLACK)

            immagine.RotationDegrees = intRotation
            ' Like the EAN-13 path, this always stretches to the box and takes the 1 mm / 1 mm
            ' offset.
            InserisciImmagine(appFrame, immagine, intSinistra, intSotto, intLarghezza, intAltezza, False)
        End If
    End Sub
#End Region

End Class
