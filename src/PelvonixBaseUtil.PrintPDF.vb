' Fills the PrintPDF table from production detail rows, then draws images and barcodes onto the
' first page of a stamped PDF. Elabora walks the rows in order. It starts a new PrintPDF record
' when the article key changes and clones the previous record while the key stays the same, so
' article and row fields are read once per run of equal keys. Field values come by reflection from
' Articolo, ProdRiga and ProdDettaglio, or from the computed codes in ElaboraSpeciale. The shared
' testChiaveArticolo holds the current article key and is read by findArticoloInProduzione, so it
' must be set before listaArticoli.Find is called. PostElabora reads each image definition in
' imgElenco and passes file paths or barcode text to the InserisciImmagine and InserisciBarcode
' helpers.
Imports iTextSharp.text.pdf

Partial Public Class PelvonixBaseUtil
    Implements IBaseUtil


#Region "Inserimento dati PrintPDF"


    ''' <summary>
    ''' Rebuilds the user's PrintPDF rows: it calls cancellaPrintPDF, queues one record per detail
    ''' row and then submits. An exception in the first Try stops the loop, but the records already
    ''' passed to InsertOnSubmit are still sent by the SubmitChanges call in the second Try.
    ''' </summary>
    Private Sub Elabora(ByRef lstProduzione As System.Collections.Generic.IEnumerable(Of ProdDettaglio), ByVal NumeroImportazione As Integer) Implements IBaseUtil.Elabora
        Dim rigaPrint As New PrintPDF
        Dim Prop As System.Reflection.PropertyInfo
        Dim appIsClone As Boolean
        Dim appIndice As Integer
        Dim strValore As String
        Try

            ' GetIdUtente returns Nothing, which as an Integer is 0, so records are cleared and
            ' written for user id 0.
            myDataContext.cancellaPrintPDF(GetIdUtente)

            appIndice = 0
            appIsClone = False
            For Each prodDettaglioApp In lstProduzione
                appIndice = appIndice + 1

                ' Rows are grouped only when they are next to each other: the keys A, A, B, A give
                ' a new record, a clone, a new record and then a new record again, because the
                ' test compares only with the previous row's key.
                If appIndice > 1 AndAlso testChiaveArticolo = prodDettaglioApp.ProdRiga.ChiaveArticolo Then
                    ' The clone is a separate object because each record is queued for insert on
                    ' its own. It carries every property from the previous record, including ID
                    ' and IDUtente, which are overwritten below.
                    rigaPrint = ClonaPrintPDF(rigaPrint)
                    appIsClone = True
                Else
                    rigaPrint = New PrintPDF
                    appIsClone = False
                    testChiaveArticolo = prodDettaglioApp.ProdRiga.ChiaveArticolo
                End If

                For Each campoApp In CampiDaValorizzare
                    strValore = Nothing
                    If campoApp.isSpeciale Then
                        strValore = ElaboraSpeciale(prodDettaglioApp, campoApp, appIsClone)
                    Else
                        Select Case campoApp.TabellaOrigine
                            Case "Articolo"
                                'la tabella Articoli (presa nella prima tabella, con stesso ChiaveArticolo e dunque stessa configurazione) è già stata elaborata.
                                'non c'è bisogno di scandirla nuovamente
                                If Not appIsClone Then
                                    ' Find relies on testChiaveArticolo, which already equals this
                                    ' row's key after the If above.
                                    strValore = getValore(listaArticoli.Find(AddressOf findArticoloInProduzione), campoApp.CampoOrigine)
                                End If
                            Case "ProdRiga"
                                If Not appIsClone Then strValore = getValore(prodDettaglioApp.ProdRiga, campoApp.CampoOrigine)
                            Case "ProdDettaglio"
                                strValore = getValore(prodDettaglioApp, campoApp.CampoOrigine)
                            Case Else
                                ' An unknown table name ends the whole loop through the outer
                                ' Catch, and only rows queued before it are submitted.
                                Throw New Exception("Tabella " & campoApp.TabellaOrigine & " non gestita in PrintPDF")
                        End Select
                    End If
                    ' Nothing leaves the property as it is: the value copied from the previous
                    ' record, or the default on a new one. ElaboraSpeciale returns Nothing when it
                    ' fails or when the field code has no case. Special and ProdDettaglio fields are
                    ' computed for every row, so a copied record takes them even when Nothing.
                    If Not strValore Is Nothing OrElse (appIsClone AndAlso (campoApp.isSpeciale OrElse campoApp.TabellaOrigine = "ProdDettaglio")) Then
                        ' Campo must name a property of PrintPDF; the value is always assigned as
                        ' a String.
                        Prop = rigaPrint.GetType.GetProperty(campoApp.Campo)
                        Prop.SetValue(rigaPrint, strValore, Nothing)
                    End If
                Next
                ' ID is the 1-based position of the row in lstProduzione, so each cloned record
                ' still gets its own ID.
                rigaPrint.ID = appIndice
                rigaPrint.IDUtente = GetIdUtente()
                myDataContext.PrintPDF.InsertOnSubmit(rigaPrint)
            Next

        Catch ex As Exception
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

        Try
            myDataContext.SubmitChanges()
        Catch exSql As Exception
            logger.Error("Errore nell'inserimento dei record PrintPDF" & vbCrLf & exSql.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

    End Sub

    Private Function TabellaPrintPDF() As String
        Return "PrintPDF"
    End Function

    Private Function GetIdUtente() As Integer
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds a new PrintPDF and copies into it, through reflection, the value of every property
    ''' returned by GetProperties on the source record.
    ''' </summary>
    Private Function ClonaPrintPDF(ByVal appPrintPDF As PrintPDF) As PrintPDF
        Dim cloneRigaPrint As New PrintPDF
        Dim PropApp As System.Reflection.PropertyInfo
        For Each PropApp In appPrintPDF.GetType.GetProperties
            PropApp.SetValue(cloneRigaPrint, PropApp.GetValue(appPrintPDF, Nothing), Nothing)
        Next
        Return cloneRigaPrint
    End Function

    ''' <summary>
    ''' Maps a special field code to computed text read from the detail row, its ProdRiga or the
    ''' article found by key. Any exception is logged and shown to the user for that field only, so
    ''' the other fields of the row are still processed.
    ''' </summary>
    Private Function ElaboraSpeciale(ByRef appProdDettaglio As stickerManager.ProdDettaglio, _
                            ByVal appCampo As stickerManager.ProprietaCampi, _
                            ByVal blnElaboraSoloDettaglio As Boolean) As String
        Dim strResult As String
        Dim ObjResult As Object

        Try
            'faccio tutto come stringa, o come giusto nel caso venga passato altra tipologia di dato.
            ObjResult = Nothing
            Select Case appCampo.Campo
                Case "P029"
                    'PowerBoiler 230W(leggere proprieta articolo)
                    ObjResult = PowerBoilerConUM(appProdDettaglio)
                Case "P132"
                    'DataMatrix
                    ObjResult = DataMatrix(appProdDettaglio)
                Case "P133"
                    'MADE IN
                    ObjResult = MadeIn(appProdDettaglio)
                Case "P134"
                    'SettimanaAnno
                    ObjResult = SettimanaAnno(appProdDettaglio)
                Case "P135"
                    'LabelMatricola
                    ObjResult = LabelMatricola(appProdDettaglio)
                Case "P136"
                    'Matricola senza lettera
                    ObjResult = PrimiDuecaratteriMatricola(appProdDettaglio)
            End Select
            strResult = CStr(ObjResult)
        Catch ex As Exception
            logger.Error("Errore nell'aggiornamento dati per nuova riga PrintPDF per il campo :" & appCampo.Campo & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_002 & appCampo.Campo, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try
        Return strResult
    End Function

    Private Function MadeIn(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "MADE IN ITALY"
    End Function

    Private Function SettimanaAnno(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Joins R008 and R005 of the row with a slash: R008 "7" and R005 "3" give "7/3", and a row
        ' without a ProdRiga gives "/".
        Return Settimana(appProdDettaglio) & "/" & Anno(appProdDettaglio)
    End Function

    Private Function Settimana(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaRiga(appProdDettaglio, "R008")
    End Function

    Private Function Anno(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaRiga(appProdDettaglio, "R005")
    End Function

    Private Function LabelMatricola(ByRef appProdDettaglio As ProdDettaglio) As String
        ' The serial number is D004 of the detail row; a Nothing value there yields just "Ser.n.
        ' ".
        Return "Ser.n. " + Matricola(appProdDettaglio)
    End Function

    Private Function PrimiDuecaratteriMatricola(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Pads R005 with two zeros and keeps the last two characters: "5" gives "05", "123" gives
        ' "23" and an empty value gives "00".
        Dim strAnno As String = "00" & Anno(appProdDettaglio)
        Return strAnno.Substring(strAnno.Length - 2, 2)
    End Function

    Private Function PowerBoiler(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A029")
    End Function

    Private Function PowerBoilerConUM(ByRef appProdDettaglio As ProdDettaglio) As String
        ' When no article matches, the power is an empty string and the result is just " W".
        Return PowerBoiler(appProdDettaglio) & " W"
    End Function

    Private Function DataMatrix(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim str As String

        ' Joins EAN (A032), serial D004, code (A001) and model (A003) with semicolons: the values
        ' 123, X1, C7 and M2 give "123;X1;C7;M2".
        str = EAN(appProdDettaglio) & ";" & Matricola(appProdDettaglio) & ";" & Codice(appProdDettaglio) & ";" & Modello(appProdDettaglio)
        Return str
    End Function

    Private Function EAN(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A032")
    End Function

    Private Function Matricola(ByRef appProdDettaglio As ProdDettaglio) As String
        Return appProdDettaglio.D004
    End Function

    Private Function Codice(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A001")
    End Function

    Private Function Modello(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A003")
    End Function

    ''' <summary>
    ''' Predicate for List.Find: it matches the article whose ChiaveArticolo equals the shared
    ''' testChiaveArticolo and skips null entries in the list.
    ''' </summary>
    Private Function findArticoloInProduzione(ByVal artApp As Articolo) As Boolean
        If artApp Is Nothing Then Return False

        Return (testChiaveArticolo = artApp.ChiaveArticolo)
    End Function

    Private Function getValore(ByRef objApp As Object, ByVal Campo As String) As String
        ' Reads a public property by name and converts the value to String by late binding; a name
        ' that matches no property makes GetProperty return Nothing, and the call throws.
        Return objApp.GetType.GetProperty(Campo).GetValue(objApp, Nothing)
    End Function

#End Region


    ''' <summary>
    ''' Trims A032 and keeps at most its first 12 characters: "1234567890128" becomes
    ''' "123456789012", and shorter values stay as they are.
    ''' </summary>
    Private Function BarcodeEAN(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim strBarcode As String

        strBarcode = GetValoreProprietaArticolo(appProdDettaglio, "A032").Trim
        If strBarcode.Length > 12 Then
            strBarcode = strBarcode.Substring(0, 12)
        End If

        Return strBarcode
    End Function

    ''' <summary>
    ''' Sets the shared testChiaveArticolo to this row's article key before the search, so later
    ''' Find calls see this key as well. It returns an empty string when no article matches or the
    ''' property value is Nothing.
    ''' </summary>
    Private Function GetValoreProprietaArticolo(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        Dim artApp As Articolo
        testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo

        artApp = listaArticoli.Find(AddressOf findArticoloInProduzione)
        If artApp Is Nothing Then Return ""
        Dim appValue As String = getValore(artApp, strProprieta)
        If appValue IsNot Nothing Then
            Return appValue
        Else
            Return ""
        End If
    End Function

#Region "PostElabora"
    ''' <summary>
    ''' Has an empty body, so nothing is done before stamping.
    ''' </summary>
    Public Sub PreElabora(ByRef stamper As PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PreElabora

    End Sub

    ''' <summary>
    ''' Draws each image definition in imgElenco onto page 1 of the stamped PDF, taking each value
    ''' from the prod property named by Campo.
    ''' </summary>
    Public Sub PostElabora(ByRef stamper As PdfStamper, ByRef prod As getRigheGruppoStampaProduzioneResult) Implements IBaseUtil.PostElabora

        If Not ((prod.P050 Is Nothing) OrElse (prod.P050 = "")) Then
            Dim blnMatricola As Boolean = True
        Else
            Dim blnMatricola As Boolean = False
        End If

        'inserimento immagini
        Dim cb As iTextSharp.text.pdf.PdfContentByte = stamper.GetOverContent(1)
        ' Layout 1 draws the picture under the page content, so the page's own text stays on top;
        ' any other layout draws over it.
        Dim cbUnderneath As iTextSharp.text.pdf.PdfContentByte = stamper.GetUnderContent(1)

        Dim cbApp As PdfContentByte

        For Each imgApp In imgElenco
            If imgApp.Layout = 1 Then
                cbApp = cbUnderneath
            Else
                cbApp = cb
            End If

            Dim ScalaImmagine As Boolean
            ' With Scala, ScaleToFit keeps the aspect ratio inside the box; otherwise
            ' ScaleAbsolute stretches the image to the exact box.
            If imgApp.Scala = eScala.Scala Then
                ScalaImmagine = True
            Else
                ScalaImmagine = False
            End If

            Dim itemvalue As Object
            Dim valoreCampo As String
            Dim valoreCampoAlternativo As String

            Dim strTargetField As String = Trim(imgApp.Campo)
            ' Campo must name a property of the result; a name that matches no property throws
            ' here and ends PostElabora.
            itemvalue = prod.GetType.GetProperty(strTargetField).GetValue(prod, Nothing)
            If itemvalue Is Nothing Then
                valoreCampo = ""
            Else
                valoreCampo = CType(itemvalue, String)
            End If

            itemvalue = imgApp.Alternativa
            If itemvalue Is Nothing Then
                valoreCampoAlternativo = ""
            Else
                valoreCampoAlternativo = CType(itemvalue, String)
            End If

            ' Field codes not listed in these cases are skipped and draw nothing. For the image
            ' codes the value is a file name under PathFileImmagine; an empty value leaves only
            ' the folder path, which InserisciImmagine treats as not found.
            Select Case strTargetField
                Case "P046"
                    InserisciImmagine(cbApp, IO.Path.Combine(Manager.CFGManager.PathFileImmagine, valoreCampo), valoreCampoAlternativo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                Case "P047"
                    InserisciImmagine(cbApp, IO.Path.Combine(Manager.CFGManager.PathFileImmagine, valoreCampo), valoreCampoAlternativo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                Case "P048"
                    InserisciImmagine(cbApp, IO.Path.Combine(Manager.CFGManager.PathFileImmagine, valoreCampo), valoreCampoAlternativo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                Case "P049"
                    InserisciImmagine(cbApp, IO.Path.Combine(Manager.CFGManager.PathFileImmagine, valoreCampo), valoreCampoAlternativo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                Case "P054"
                    InserisciImmagine(cbApp, IO.Path.Combine(Manager.CFGManager.PathFileImmagine, valoreCampo), valoreCampoAlternativo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                Case "P032"
                    InserisciBarcodeEAN13(cbApp, valoreCampo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                Case "P120"
                    InserisciBarcode128(cbApp, valoreCampo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                Case "P132"
                    ' Only Posizione 1 draws the DataMatrix; any other position for P132 draws
                    ' nothing.
                    Select Case imgApp.Posizione
                        Case 1 'Datamatrix
                            InserisciBarcodeDataMatrix(cbApp, valoreCampo, imgApp.Sinistra, imgApp.Sotto, imgApp.Larghezza, imgApp.Altezza, ScalaImmagine, imgApp.Rotazione)
                    End Select
            End Select
        Next

    End Sub

    ''' <summary>
    ''' Reads a ProdRiga property by name; it returns an empty string when the row has no ProdRiga
    ''' or the value is Nothing.
    ''' </summary>
    Private Function GetValoreProprietaRiga(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        Dim rigaProd As ProdRiga = appProdDettaglio.ProdRiga

        If rigaProd Is Nothing Then Return ""
        Dim appValue As String = getValore(rigaProd, strProprieta)
        If appValue IsNot Nothing Then
            Return appValue
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Picks the image file in this order: the given path, then Alternativa under PathFileImmagine,
    ''' then with Debug the ImmagineDebug picture. With DebugStampaImmagineTest, the same picture is
    ''' used unscaled and unrotated. When no file is chosen, nothing is drawn.
    ''' </summary>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByVal strImmagine As String, ByVal strImmagineAlternativa As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean, ByVal Rotazione As Integer)
        Dim imgPrint As iTextSharp.text.Image
        Dim strImgPath As String = ""

        If Not (strImmagine Is Nothing OrElse strImmagine.Trim = "") Then
            'codice per debug 
            If Manager.CFGManager.Debug Then
                Dim debugLogger As log4net.ILog = log4net.LogManager.GetLogger("EvdafenBaseUtil")
                debugLogger.Debug("Inserimento immagine " & strImmagine)
            End If
            ' File.Exists is False for a folder, so a path that is only PathFileImmagine moves on
            ' to the alternative image.
            If IO.File.Exists(strImmagine) Then
                strImgPath = strImmagine
            Else
                'immagine non trovata provo con quella alternativa.....
                If Not strImmagineAlternativa.Trim = "" Then
                    strImmagine = IO.Path.Combine(Manager.CFGManager.PathFileImmagine, strImmagineAlternativa)
                End If

                If IO.File.Exists(strImmagine) Then
                    strImgPath = strImmagine
                Else
                    strImgPath = ""
                    ' The placeholder is used only when a file name was given. A path equal to
                    ' PathFileImmagine means the field was empty, so it stays blank.
                    If Manager.CFGManager.Debug And Not strImmagine.Trim = "" And Not strImmagine.Trim = Manager.CFGManager.PathFileImmagine Then
                        strImgPath = Manager.CFGManager.ImmagineDebug
                    Else
                        strImgPath = ""
                    End If
                End If
            End If

            'debug
            If Manager.CFGManager.DebugStampaImmagineTest And strImgPath = "" Then
                ' Turning scaling off and rotation to 0 makes the test picture fill the whole box
                ' without being turned.
                strImgPath = Manager.CFGManager.ImmagineDebug
                blnScalaImmagine = False
                Rotazione = 0
            End If

            If Not strImgPath = "" Then
                ' The full path: iTextSharp.LGPLv2.Core reads a relative name (PathFileImmagine "Immagini/") as a host.
                imgPrint = iTextSharp.text.Image.GetInstance(System.IO.Path.GetFullPath(strImgPath))
                ' A rotation of 0 leaves the image's own RotationDegrees unchanged.
                If Rotazione <> 0 Then
                    imgPrint.RotationDegrees = Rotazione
                End If
                ' Position and size are multiplied by appFattore: with appFattore 2, Sinistra 10
                ' and Sotto 5, the lower-left corner lands at 20, 10.
                imgPrint.SetAbsolutePosition(intSinistra * appFattore, intSotto * appFattore)
                If blnScalaImmagine Then
                    imgPrint.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
                Else
                    imgPrint.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
                End If
                appFrame.AddImage(imgPrint)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Overload for an image that is already built, such as a barcode; it keeps that image's
    ''' rotation and only places and sizes it.
    ''' </summary>
    Private Sub InserisciImmagine(ByRef appFrame As PdfContentByte, ByRef imgImmagine As iTextSharp.text.Image, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean)
        Dim imgPrint As iTextSharp.text.Image

        imgPrint = imgImmagine
        imgPrint.SetAbsolutePosition(intSinistra * appFattore, intSotto * appFattore)
        If blnScalaImmagine Then
            imgPrint.ScaleToFit(intLarghezza * appFattore, intAltezza * appFattore)
        Else
            imgPrint.ScaleAbsolute(intLarghezza * appFattore, intAltezza * appFattore)
        End If
        appFrame.AddImage(imgPrint)
    End Sub

    Private Sub InserisciBarcodeEAN13(ByRef appFrame As PdfContentByte, ByVal strBarcode As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean, ByVal intRotation As Integer)
        ' Only a code of exactly 13 characters is drawn; any other length draws nothing and raises
        ' no error.
        If strBarcode.Length = 13 Then
            Dim eanBarcode As New iTextSharp.text.pdf.BarcodeEAN
            eanBarcode.Code = strBarcode
            eanBarcode.CodeType = Barcode.EAN13
            eanBarcode.GuardBars = True
            ' A text size of 12 gives a baseline offset of 12 and a bar height of 36, with bars 1
            ' unit wide before scaling.
            eanBarcode.Size = 12
            eanBarcode.Baseline = eanBarcode.Size
            eanBarcode.BarHeight = eanBarcode.Size * 3
            eanBarcode.X = 1.0F
            Dim imgbarcode As iTextSharp.text.Image = eanBarcode.CreateImageWithBarcode(appFrame, iTextSharp.text.BaseColor.BLACK, iTextSharp.text.BaseColor.BLACK)
            imgbarcode.RotationDegrees = intRotation

            ' Passing False forces ScaleAbsolute, so the barcode is stretched to Larghezza by
            ' Altezza whatever blnScalaImmagine holds.
            InserisciImmagine(appFrame, imgbarcode, intSinistra, intSotto, intLarghezza, intAltezza, False)
        End If
    End Sub

    ''' <summary>
    ''' Tries square symbol sizes from smallest to largest and keeps the first one that Generate
    ''' accepts; Generate returns 0 on success.
    ''' </summary>
    Private Sub InserisciBarcodeDataMatrix(ByRef appFrame As PdfContentByte, ByVal strBarcode As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean, ByVal intRotation As Integer)
        Dim dtmDatamatrix As New BarcodeDatamatrix()
        Dim lstInt As New List(Of Integer)
        Dim index As Integer
        Dim result As Integer
        Dim flgGenerazioneCorretta As Boolean

        lstInt.Add(22)
        lstInt.Add(24)
        lstInt.Add(26)
        lstInt.Add(32)
        lstInt.Add(36)

        index = 0
        result = 1
        flgGenerazioneCorretta = False
        ' Text that does not fit in 22 but fits in 24 gives a non-zero result and then 0, so the
        ' loop stops after two tries with a 24 by 24 symbol. After the fifth failure, the flag
        ' ends the loop with result still non-zero.
        Do While flgGenerazioneCorretta = False And result <> 0
            dtmDatamatrix.Width = lstInt.Item(index)
            dtmDatamatrix.Height = lstInt.Item(index)
            result = dtmDatamatrix.Generate(strBarcode)
            If result = 0 Then
                flgGenerazioneCorretta = True
            End If
            index = index + 1

            If index >= lstInt.Count Then
                flgGenerazioneCorretta = True
            End If
        Loop

        If flgGenerazioneCorretta And result = 0 Then
            Dim dtmImage As iTextSharp.text.Image = dtmDatamatrix.CreateImage()
            dtmImage.RotationDegrees = intRotation
            InserisciImmagine(appFrame, dtmImage, intSinistra, intSotto, intLarghezza, intAltezza, blnScalaImmagine)
        Else
            ' This exception is not caught in this method, so it propagates out of PostElabora.
            Throw New Exception("Error in Generate DataMatrix: small dimension!")
        End If
    End Sub


    Private Sub InserisciBarcode128(ByRef appFrame As PdfContentByte, ByVal strBarcode As String, ByVal intSinistra As Integer, ByVal intSotto As Integer, ByVal intLarghezza As Integer, ByVal intAltezza As Integer, ByVal blnScalaImmagine As Boolean, ByVal intRotation As Integer)
        ' An empty text draws nothing.
        If strBarcode.Length > 0 Then
            Dim code128Barcode As New iTextSharp.text.pdf.Barcode128
            code128Barcode.Code = strBarcode
            code128Barcode.CodeType = Barcode.CODE128
            code128Barcode.GuardBars = True
            code128Barcode.Size = 12
            code128Barcode.Baseline = code128Barcode.Size
            code128Barcode.BarHeight = code128Barcode.Size * 3
            code128Barcode.X = 1.0F
            code128Barcode.TextAlignment = iTextSharp.text.Element.ALIGN_BASELINE
            ' With Font set to Nothing, no human-readable text is drawn under the bars, while the
            ' BarHeight of 36 still applies.
            code128Barcode.Font = Nothing

            Dim imgbarcode As iTextSharp.text.Image = code128Barcode.CreateImageWithBarcode(appFrame, iTextSharp.text.BaseColor.BLACK, iTextSharp.text.BaseColor.BLACK)
            imgbarcode.RotationDegrees = intRotation

            ' As in the EAN-13 case, passing False stretches the code to fill the whole box.
            InserisciImmagine(appFrame, imgbarcode, intSinistra, intSotto, intLarghezza, intAltezza, False)
        End If
    End Sub

#End Region

End Class
