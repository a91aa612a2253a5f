' Builds the outgoing files for a print job. creaPDF places the pages of in-memory PDFs onto one
' PDF file per supplier, scaling and turning each page to fit a target size. The esporta functions
' write production rows, a header record, image settings and line settings as XML files in an
' export folder. Each export function returns a list with the path of the file it wrote, or an
' empty list when its source collection is empty. The XML exporters read class-level state
' (mydataContext, gesPrintImmagine, gesLineeProduzione), and the production export also adds
' warnings to lstSegnalazioni. Every method logs failures to the "PrintManager" log4net logger and
' then rethrows.
Imports stickerManager.Enumerators
Imports stickerServices
Imports Dotnet.Commons.ObjectHelper
Imports System.IO
Imports stickerManager.Manager
Imports Janus.Windows.GridEX
Imports stickerManager.Shared
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Reflection
Imports System.Net.Mail
Imports log4net
Imports System.Text
Imports stickerManager.CustomExtensions
Imports Janus.Data.CustomExtensions
Imports System.Data.SqlClient
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq
Imports System.Globalization.CultureInfo
Imports System.Net.Mime.MediaTypeNames
Imports System.Net.Mime
Imports System.Transactions
Imports System.Drawing.Imaging
Imports System.Drawing
Imports Gestionelinee.CustomObject.FasiClass
Imports GestioneLinee.CustomObject.MetodiClass
Imports System.Xml
Imports System.Xml.Xsl
Imports System.Xml.XPath
Imports System.Linq
Imports System.Web


Partial Public Class PrintManager
    Implements IPrintAction

    ' Dichiarazione a livello di classe o modulo

    Private Sub creaPDF(ByRef lstFilePDF As List(Of MemoryStream), ByRef lstTipoFilePDF As List(Of FileDaInserire), ByRef filePDF As List(Of String), ByVal nomefilePDF As String, ByVal NumeroAllegati As Integer, ByVal dimPagina As iTextSharp.text.Rectangle, ByVal ruotaPagine As Boolean)
        ' Writes one PDF per distinct Fornitore in lstTipoFilePDF and fills it only with entries
        ' whose QtaAllegati equals NumeroAllegati. lstFilePDF and lstTipoFilePDF are parallel
        ' lists matched by position, so they must be in the same order. The output names reach the
        ' caller through filePDF, which is replaced by a new list. A file is created for every
        ' supplier, including a supplier with no matching entry.
        Dim NomeFileFinale As String
        Dim Inserito As Boolean
        Dim pagina As Integer
        ' NumeroCopie is used here only as a margin in millimetres. NumeroCopie * 72 / 25.4 is
        ' about 11.34 points (4 mm) on each side, and twice that, about 22.68 points, is taken off
        ' the target size.
        Dim NumeroCopie As Integer = 4
        Dim Indice As Integer
        Dim TotPagine As Integer

        Inserito = False
        ' Sentinel that differs from any normal supplier name, so the first page placed runs the
        ' writer lookup below.
        Dim NomeFornitorePassato As String = "***###OTS-OTS###***"

        'elenco dei fornitori distinti
        Dim fornitori As IEnumerable(Of String) = lstTipoFilePDF.Select(Function(x) x.Fornitore).GroupBy(Function(fp) fp) _
                                            .Select(Function(fp) fp.Key)

        Dim lstWrite As New List(Of PdfWriter)
        Dim lstStream As New List(Of FileStream)
        'il documento principale
        Dim docPDF As New Document()

        filePDF = New List(Of String)

        'crea i writer per ogni gruppo di documenti pdf
        For Each fs As String In fornitori
            ' For example, "lotto.pdf" with supplier "F1" and 2 attachments gives
            ' "lotto_F1_All_2.pdf". Replace changes every ".pdf" in the name, and a name without
            ' ".pdf" is left unchanged.
            NomeFileFinale = Replace(nomefilePDF, ".pdf", "_" & fs & "_All_" & NumeroAllegati & ".pdf")
            filePDF.Add(NomeFileFinale)
            ' FileMode.Create overwrites any existing file with the same name.
            Dim fsOut As New FileStream(NomeFileFinale, FileMode.Create)
            lstStream.Add(fsOut)
            lstWrite.Add(PdfWriter.GetInstance(docPDF, fsOut))
        Next

        Try

            docPDF.Open()

            Dim contentThis As PdfContentByte = Nothing
            Dim Rotation As Integer = 0
            Dim documento As PdfImportedPage
            Dim ibuf As MemoryStream
            Dim readerFTP As PdfReader
            Dim indiceFile As Integer = 0

            ' indiceFile is advanced at the end of every pass, including skipped entries, so it
            ' stays aligned with lstTipoFilePDF.
            For Each ibuf In lstFilePDF

                If lstTipoFilePDF.Item(indiceFile).QtaAllegati = NumeroAllegati Then
                    readerFTP = New PdfReader(ibuf.ToArray)

                    pagina = 0
                    TotPagine = readerFTP.NumberOfPages


                    'l'allegato lo conto come una sola pagina
                    If lstTipoFilePDF(indiceFile).Tipo = TipoFile.Allegato Then TotPagine = 1

                    While pagina < TotPagine
                        pagina = pagina + 1

                        Dim Larghezza As Double
                        Dim Altezza As Double
                        Dim LarghezzaVera As Double
                        Dim AltezzaVera As Double
                        Dim Lefty As Double
                        Dim pw As Double
                        Dim ph As Double

                        Dim alla As Double
                        Dim allh As Double
                        Dim allo As Double
                        Dim alle As Double
                        Dim Orizzontale As Boolean
                        ' GetPageSizeWithRotation gives the size as displayed, with the page's
                        ' rotation already applied, rounded here to 2 decimals.
                        Larghezza = Math.Round(CDbl(readerFTP.GetPageSizeWithRotation(pagina).Width), 2)
                        Altezza = Math.Round(CDbl(readerFTP.GetPageSizeWithRotation(pagina).Height), 2)
                        Lefty = readerFTP.GetPageRotation(pagina)
                        alla = 1
                        allh = 1
                        allo = 0
                        alle = 0
                        If Larghezza > Altezza Then
                            Orizzontale = True
                        Else
                            Orizzontale = False
                        End If
                        ' Rotation starts as the negative of the page's own rotation, which undoes
                        ' it when the page content is imported. For example, a page rotated by 90
                        ' starts at -90.
                        Rotation = Lefty * -1
                        AltezzaVera = Altezza
                        LarghezzaVera = Larghezza
                        ' Non-Modulo portrait pages get an extra quarter turn, and their
                        ' dimensions are swapped, so they are placed landscape. For example,
                        ' 595x842 at rotation 0 gives Rotation 90, LarghezzaVera 842 and
                        ' AltezzaVera 595. Modulo pages keep their own orientation.
                        If lstTipoFilePDF.Item(indiceFile).Tipo <> TipoFile.Modulo AndAlso Not Orizzontale Then
                            Rotation = Rotation + 90
                            AltezzaVera = Larghezza
                            LarghezzaVera = Altezza
                        End If

                        If lstTipoFilePDF.Item(indiceFile).Tipo <> TipoFile.Modulo Then
                            If dimPagina IsNot Nothing Then
                                pw = dimPagina.Width
                                ph = dimPagina.Height
                            Else
                                'converti pagwidth, pagheight in punti
                                pw = Math.Truncate(CType(Manager.CFGManager.allegatiPageWidth, Double) * 72 / 25.4)
                                ph = Math.Truncate(CType(Manager.CFGManager.allegatiPageHeight, Double) * 72 / 25.4)
                            End If
                        Else
                            ' A Modulo page gets an output page exactly as large as its source.
                            pw = Larghezza
                            ph = Altezza
                        End If
                        ' The size must be set before NewPage, because iText applies it to the
                        ' next page that is started.
                        docPDF.SetPageSize(New iTextSharp.text.Rectangle(CType(pw, Single), CType(ph, Single)))

                        docPDF.NewPage()

                        ' Indice and contentThis carry over between pages and are looked up again
                        ' only when the supplier changes. Setting cont1 to the count ends the
                        ' search at the first match.
                        If Not NomeFornitorePassato = lstTipoFilePDF.Item(indiceFile).Fornitore Then
                            For cont1 As Integer = 0 To fornitori.Count - 1
                                If fornitori(cont1) = lstTipoFilePDF.Item(indiceFile).Fornitore Then
                                    NomeFornitorePassato = lstTipoFilePDF.Item(indiceFile).Fornitore
                                    Indice = cont1
                                    cont1 = fornitori.Count
                                    contentThis = lstWrite.Item(Indice).DirectContent
                                End If
                            Next
                        End If

                        ' The page is imported through the writer of the current supplier, because
                        ' an imported page belongs to the writer that imported it.
                        documento = lstWrite.Item(Indice).GetImportedPage(readerFTP, pagina)

                        If lstTipoFilePDF.Item(indiceFile).Tipo <> TipoFile.Modulo Then
                            ' Target larger in both directions: if the spare room in either
                            ' direction is under 8 mm, each axis is scaled on its own to fill the
                            ' target less 4 mm per side; otherwise the page keeps full size and is
                            ' centred. For example, a target of 842x595 with a page of 800x580
                            ' leaves 15 points of spare height, so alla = 819.32/800 = 1.024 and
                            ' allh = 572.32/580 = 0.987.
                            If pw > LarghezzaVera And ph > AltezzaVera Then
                                If (pw - LarghezzaVera < NumeroCopie * 2 * 72 / 25.4 Or ph - AltezzaVera < NumeroCopie * 2 * 72 / 25.4) Then
                                    ' in questo caso ridurre
                                    alla = (pw - NumeroCopie * 2 * 72 / 25.4) / LarghezzaVera
                                    allh = (ph - NumeroCopie * 2 * 72 / 25.4) / AltezzaVera
                                    allo = (NumeroCopie * 72 / 25.4)
                                    alle = (NumeroCopie * 72 / 25.4)
                                Else
                                    alla = 1
                                    allh = 1
                                    allo = (pw - LarghezzaVera) / 2
                                    alle = (ph - AltezzaVera) / 2
                                End If
                            ElseIf pw <= LarghezzaVera And ph <= AltezzaVera Then
                                ' Target no larger in either direction: both axes take the smaller
                                ' of the two factors, and the page sits 4 mm from the bottom-left
                                ' corner without centring. For example, a target of 842x595 with a
                                ' page of 842x595 gives 0.973 and 0.962, so both use 0.962.
                                alla = (pw - NumeroCopie * 2 * 72 / 25.4) / LarghezzaVera
                                allh = (ph - NumeroCopie * 2 * 72 / 25.4) / AltezzaVera
                                If alla < allh Then
                                    allh = alla
                                Else
                                    alla = allh
                                End If
                                allo = (NumeroCopie * 72 / 25.4)
                                alle = (NumeroCopie * 72 / 25.4)
                            ElseIf pw / LarghezzaVera <= ph / AltezzaVera Then
                                ' Only one direction fits: the lower target-to-page ratio picks
                                ' the tighter axis, and both axes use that factor. For example, a
                                ' target of 842x595 with a page of 900x500 compares 0.936 with
                                ' 1.19, so the scale is 819.32/900 = 0.910, allo = 11.34 and alle
                                ' = (595 - 455.2)/2 = 69.9.
                                alla = (pw - NumeroCopie * 2 * 72 / 25.4) / LarghezzaVera
                                allh = (pw - NumeroCopie * 2 * 72 / 25.4) / LarghezzaVera
                                allo = (pw - LarghezzaVera * alla) / 2
                                alle = (ph - AltezzaVera * allh) / 2
                            Else
                                ' Here the height is the tighter axis, so its factor is used for
                                ' both axes and the page is centred.
                                alla = (ph - NumeroCopie * 2 * 72 / 25.4) / AltezzaVera
                                allh = (ph - NumeroCopie * 2 * 72 / 25.4) / AltezzaVera
                                allo = (pw - LarghezzaVera * alla) / 2
                                alle = (ph - AltezzaVera * allh) / 2
                            End If
                        Else
                            ' Modulo pages are placed unscaled at the origin.
                            alla = 1
                            allh = 1
                            allo = 0
                            alle = 0
                        End If

                        ' AddTemplate turns the page about the origin, which would move it left of
                        ' or below the visible page, so the offset is raised by the turned extent.
                        ' That extent is the smaller of the unscaled page size and the usable
                        ' target: the target less 8 mm, or the full target for Modulo. Each case
                        ' also maps Rotation to 90, 180 or 270.
                        If Rotation <> 0 Then
                            Dim AltezzaBuona As Integer = CType(Altezza, Integer)
                            Dim LarghezzaBuona As Integer = CType(Larghezza, Integer)
                            Dim AltezzaTesta As Integer
                            Dim LarghezzaTesta As Integer
                            If lstTipoFilePDF.Item(indiceFile).Tipo <> TipoFile.Modulo Then
                                LarghezzaTesta = CType(pw - NumeroCopie * 2 * 72 / 25.4, Integer)
                                AltezzaTesta = CType(ph - NumeroCopie * 2 * 72 / 25.4, Integer)
                            Else
                                LarghezzaTesta = CType(pw, Integer)
                                AltezzaTesta = CType(ph, Integer)
                            End If
                            Select Case Rotation
                                Case 90, -270
                                    If Orizzontale Then
                                        allo += Math.Min(LarghezzaBuona, LarghezzaTesta)
                                        Rotation = 90
                                    Else
                                        allo += Math.Min(AltezzaBuona, LarghezzaTesta)
                                        Rotation = 90
                                    End If
                                Case 180, -180
                                    allo += Math.Min(LarghezzaBuona, LarghezzaTesta)
                                    alle += Math.Min(AltezzaBuona, AltezzaTesta)
                                    Rotation = 180
                                Case 270, -90
                                    If Orizzontale Then
                                        alle += Math.Min(AltezzaBuona, AltezzaTesta)
                                        Rotation = 270
                                    Else
                                        alle += Math.Min(LarghezzaBuona, AltezzaTesta)
                                        Rotation = 270
                                    End If
                            End Select
                        End If

                        ' Converts degrees to radians; for example, 90 gives π/2.
                        Dim radianti As Double = (2 * Math.PI * Rotation) / 360

                        ' CInt rounds cos and sin to -1, 0 or 1, so the matrix is an exact quarter
                        ' turn. For example, 90 gives a = 0, b = allh, c = -alla and d = 0,
                        ' mapping (x, y) to (allo - alla*y, alle + allh*x).
                        contentThis.AddTemplate(documento, CInt(Math.Cos(radianti)) * alla, CInt(Math.Sin(radianti)) * allh, -1 * CInt(Math.Sin(radianti)) * alla, CInt(Math.Cos(radianti)) * allh, allo, alle)
                        ' Processes pending window messages between pages so the form stays
                        ' responsive during long jobs.
                        Windows.Forms.Application.DoEvents()

                    End While

                    ' Set once any entry matched NumeroAllegati. This decides which closing path
                    ' runs below.
                    Inserito = True
                End If
                indiceFile = indiceFile + 1
            Next

            ' The writers are closed here when at least one page was placed; otherwise only the
            ' output streams are closed.
            If Inserito = True Then
                docPDF.Close()
                For Each reader In lstWrite
                    reader.Close()
                Next
            Else
                For Each fsOut In lstStream
                    fsOut.Close()
                Next
            End If

            docPDF = Nothing
            lstWrite = Nothing
        Catch ex As Exception
            ' The document is closed only if it was opened, since the failure may have come before
            ' or after Open.
            If docPDF IsNot Nothing Then
                If docPDF.IsOpen Then docPDF.Close()
                docPDF = Nothing
            End If
            If lstWrite IsNot Nothing Then
                For Each reader In lstWrite
                    If reader IsNot Nothing Then reader.Close()
                Next
                lstWrite = Nothing
            End If

            ' Logs and rethrows, so the caller still receives the failure.
            Dim log As log4net.ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in creaPDF.", ex)
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes the production rows to Produzione.xml, one Riga element per row, with ID, IDUtente
    ''' and the attributes P001 to Pn read by reflection. n is the highest field registered for
    ''' table PrintPDF in TraduzioneCampo.
    ''' </summary>
    Private Function esportaTabellaProduzione(ByVal righeProduzione As List(Of PrintPDF), ByVal pathExport As String) As List(Of String)
        Dim lstFile As New List(Of String)
        Dim rigaCorrente As String = ""
        Dim ultimoId As Integer = -1

        '###############################################
        'Modifica 19/01/2016
        'Questa procedure poteva atroficizzarsi in presenza di molti campi acquisizibili.
        'Inoltre era demandata la scelta dei campi all'interno della procedura
        'applico Reflection in lettura e scrittura nella tabella in modo da rendere la procedura
        'indenpendente da un particolare elenco.
        Dim ultimoProdPrintCampo As Integer


        ' A descending string order finds the highest field because names are zero-padded to three
        ' digits; for example, "P120" sorts before "P045", and stripping "P" gives 120. This runs
        ' before the Try, so a failure here skips the logging handler below.
        Dim ChiaveProduzione As String = (From elemento In mydataContext.TraduzioneCampo
                                  Where elemento.Tabella = "PrintPDF"
                                  Order By elemento.Campo Descending
                                  Select elemento.Campo).FirstOrDefault
        ultimoProdPrintCampo = CType(Replace(ChiaveProduzione, "P", ""), Integer)

        ''''''''''''''''''''''''''''''''''''''''''''''

        Try

            'numero delle righe

            Dim righeProd As Integer = 0
            ' Copies the row count through its string form. With zero rows no file is written and
            ' the list stays empty.
            Integer.TryParse(righeProduzione.Count, righeProd)

            If righeProd > 0 Then
                Dim tImm As String
                Dim cImm As String
                ' tImm is the field name that GetCampoProprieta gives for the configured label in
                ' the base language, and it marks the field whose absence is reported. cImm names
                ' the property whose value identifies the article in that report.
                tImm = GetCampoProprieta(Manager.CFGManager.lblModulo, Manager.CFGManager.LinguaBase)
                cImm = GetCampoProprieta("ChiaveArticolo", Manager.CFGManager.LinguaBase)
                Dim outFile As New XDocument
                Dim outDeclaration As New XDeclaration("1.0", "utf-16", "yes")
                outFile.Declaration = outDeclaration

                Dim outRoot As New XElement("Produzione")

                For Each riga As PrintPDF In righeProduzione
                    Dim outNod As New XElement("Riga")
                    ' 201 slots: 0 holds ID, 1 holds IDUtente, and field Pi goes to slot i+1, so
                    ' fields up to P199 fit. Slots left as Nothing are ignored by Add.
                    Dim outAttributes(200) As XAttribute
                    'Identificativo riga
                    outAttributes(0) = New XAttribute("ID", riga.ID)
                    outAttributes(1) = New XAttribute("IDUtente", riga.IDUtente)

                    'Valore ultimo Id
                    ultimoId = riga.ID
                    ' Each name is "P" plus the number padded to three digits; for example, 7
                    ' gives "P007". A number with no matching property on PrintPDF makes
                    ' GetProperty return Nothing, so the call throws and the handler logs the last
                    ' field reached.
                    For i As Integer = 1 To ultimoProdPrintCampo
                        If riga.GetType().GetProperty("P" & i.ToString().PadLeft(3, "0")).GetValue(riga, Nothing) IsNot Nothing Then
                            ' ultimoId and rigaCorrente record the current row and field for the
                            ' error log.
                            rigaCorrente = "P" & i.ToString().PadLeft(3, "0") & " valore:" & riga.GetType().GetProperty("P" & i.ToString().PadLeft(3, "0")).GetValue(riga, Nothing)

                            ' The value passes through the XmlEncode of
                            ' Microsoft.Security.Application.Encoder before it becomes the
                            ' attribute.
                            outAttributes(i + 1) = New XAttribute("P" & i.ToString().PadLeft(3, "0"), Microsoft.Security.Application.Encoder.XmlEncode(riga.GetType().GetProperty("P" & i.ToString().PadLeft(3, "0")).GetValue(riga, Nothing)))
                        Else
                            rigaCorrente = "P" & i.ToString().PadLeft(3, "0") & " valore:NULL"
                            ' A missing value becomes an empty attribute, so every row carries the
                            ' same set of attributes.
                            outAttributes(i + 1) = New XAttribute("P" & i.ToString().PadLeft(3, "0"), String.Empty)
                            ' When the missing field is the one tImm names, a warning with the
                            ' article key and row ID is added to lstSegnalazioni, and the export
                            ' continues.
                            If "P" & i.ToString().PadLeft(3, "0") = tImm Then
                                lstSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione007, CStr(riga.GetType().GetProperty(cImm).GetValue(riga, Nothing)), riga.ID))
                            End If
                        End If
                    Next


                    outNod.Add(outAttributes)
                    outRoot.Add(outNod)
                Next
                outFile.Add(outRoot)
                ' The saved file carries the utf-16 declaration set above, unlike the other
                ' exports, which use utf-8.
                outFile.Save(pathExport & "\Produzione.xml")
                lstFile.Add(pathExport & "\" & "Produzione.xml")
            End If
        Catch ex As Exception
            Dim log As log4net.ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in esporta tabelle produzione." & vbCrLf & "ID: " & ultimoId & " Ultimo Campo: " & rigaCorrente, ex)
            Throw ex
        Finally
            ' The return value is set in Finally, but on an exception the rethrow means the caller
            ' receives no list.
            esportaTabellaProduzione = lstFile
        End Try
    End Function
    ''' <summary>
    ''' Writes the single header record to ProdTestataInvio.xml as one Testata element with eleven
    ''' attributes. On success the returned list always holds that one path. The twelfth array slot
    ''' stays Nothing and is ignored by Add.
    ''' </summary>
    Private Function esportaTabellaTestateStampa(ByVal appProdTestata As ProdTestataInvio, ByVal pathExport As String) As List(Of String)
        Dim lstFile As New List(Of String)
        Try

            'Testata
            Dim outFileTestata As New XDocument
            Dim outDeclaration As New XDeclaration("1.0", "utf-8", "yes")
            outFileTestata.Declaration = outDeclaration

            Dim outRootTestata As New XElement("ProdTestataInvio")

            Dim outNodTestata As New XElement("Testata")
            Dim outAttributesTestata(11) As XAttribute
            ' XAttribute rejects a Nothing value with ArgumentNullException, so any property here
            ' that is Nothing makes the whole export fail, log and rethrow.
            outAttributesTestata(0) = New XAttribute("IDStabilimento", appProdTestata.IDStabilimento)
            outAttributesTestata(1) = New XAttribute("IDProduzione", appProdTestata.IDProduzione)
            outAttributesTestata(2) = New XAttribute("TotRighe", appProdTestata.TotRighe)
            outAttributesTestata(3) = New XAttribute("Anno", appProdTestata.Anno)
            outAttributesTestata(4) = New XAttribute("Settimana", appProdTestata.Settimana)
            outAttributesTestata(5) = New XAttribute("Utente", appProdTestata.Utente)
            outAttributesTestata(6) = New XAttribute("DataPrimoInvio", appProdTestata.DataPrimoInvio)
            outAttributesTestata(7) = New XAttribute("DataIns", appProdTestata.DataIns)
            outAttributesTestata(8) = New XAttribute("UserIns", appProdTestata.UserIns)
            outAttributesTestata(9) = New XAttribute("DataMod", appProdTestata.DataMod)
            outAttributesTestata(10) = New XAttribute("UserMod", appProdTestata.UserMod)


            outNodTestata.Add(outAttributesTestata)
            outRootTestata.Add(outNodTestata)
            outFileTestata.Add(outRootTestata)
            outFileTestata.Save(pathExport & "\ProdTestataInvio.xml")
            lstFile.Add(pathExport & "\" & "ProdTestataInvio.xml")

        Catch ex As Exception
            Dim log As log4net.ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in esporta tabelle ProdTestataInvio.", ex)
            Throw ex
        Finally
            esportaTabellaTestateStampa = lstFile
        End Try
    End Function

    ''' <summary>
    ''' Writes the class-level gesPrintImmagine rows to PrintImmagine.xml, with thirteen attributes
    ''' per row. No file is written when the collection is empty.
    ''' </summary>
    Private Function esportaPrintImmagine(ByVal pathExport As String) As List(Of String)
        Dim lstFile As New List(Of String)
        Try
            If gesPrintImmagine.Count > 0 Then

                Dim outFile As New XDocument
                Dim outDeclaration As New XDeclaration("1.0", "utf-8", "yes")
                outFile.Declaration = outDeclaration
                Dim outRoot As New XElement("PrintImmagini")

                For Each riga As PrintImmagine In gesPrintImmagine
                    Dim outNod As New XElement("PrintImmagine")
                    Dim outAttributes(12) As XAttribute

                    outAttributes(0) = New XAttribute("ID", riga.ID)
                    outAttributes(1) = New XAttribute("Campo", riga.Campo)
                    outAttributes(2) = New XAttribute("Layout", riga.Layout)
                    outAttributes(3) = New XAttribute("Posizione", riga.Posizione)
                    ' IIf puts an empty string in place of Nothing because XAttribute does not
                    ' accept a null value. Only Alternativa, Note1 and Note2 get this
                    ' substitution.
                    outAttributes(4) = New XAttribute("Alternativa", IIf(riga.Alternativa Is Nothing, "", riga.Alternativa))
                    outAttributes(5) = New XAttribute("Sinistra", riga.Sinistra)
                    outAttributes(6) = New XAttribute("Sotto", riga.Sotto)
                    outAttributes(7) = New XAttribute("Larghezza", riga.Larghezza)
                    outAttributes(8) = New XAttribute("Altezza", riga.Altezza)
                    outAttributes(9) = New XAttribute("Scala", riga.Scala)
                    outAttributes(10) = New XAttribute("Rotazione", riga.Rotazione)
                    outAttributes(11) = New XAttribute("Note1", IIf(riga.Note1 Is Nothing, "", riga.Note1))
                    outAttributes(12) = New XAttribute("Note2", IIf(riga.Note2 Is Nothing, "", riga.Note2))
                    outNod.Add(outAttributes)
                    outRoot.Add(outNod)
                Next

                outFile.Add(outRoot)
                outFile.Save(pathExport & "\PrintImmagine.xml")
                lstFile.Add(pathExport & "\" & "PrintImmagine.xml")
            End If

        Catch ex As Exception
            Dim log As log4net.ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in esporta gestione Immagini per PDF.", ex)
            ' Unlike the other exports, this one wraps the error in a new exception with the same
            ' message, and the original becomes its InnerException.
            Throw New Exception("Errore in esporta gestione Immagini per PDF.", ex)
        Finally
            esportaPrintImmagine = lstFile
        End Try
    End Function

    ''' <summary>
    ''' Writes stabilimento, Linea and stampaSchemi for each entry of gesLineeProduzione to
    ''' GestioneLinee.xml. An empty collection writes no file, but if every entry lacks
    ''' stampaSchemi, the file is still written with an empty GestioneLinee root.
    ''' </summary>
    Private Function esportaGestioneLinee(ByVal pathExport As String) As List(Of String)
        Dim lstFile As New List(Of String)
        Try
            If gesLineeProduzione.Count > 0 Then

                'Creazione file Xml delle linee di produzione
                Dim outFileDocumenti As New XDocument
                Dim outDeclaration As New XDeclaration("1.0", "utf-8", "yes")
                outFileDocumenti.Declaration = outDeclaration
                Dim outRootDocumenti As New XElement("GestioneLinee")

                ' A line with no GestioneLineeProd row (stampaSchemi NULL) has no setting to carry.
                For Each riga As getGestioneLineeProdResult In gesLineeProduzione.Where(Function(x) x.stampaSchemi.HasValue)
                    Dim outNodDocumenti As New XElement("GestioneLinea")
                    Dim outAttributesDocumenti(2) As XAttribute

                    outAttributesDocumenti(0) = New XAttribute("Stabilimento", riga.stabilimento)
                    outAttributesDocumenti(1) = New XAttribute("Linea", riga.Linea)
                    outAttributesDocumenti(2) = New XAttribute("stampaSchemi", riga.stampaSchemi)
                    outNodDocumenti.Add(outAttributesDocumenti)
                    outRootDocumenti.Add(outNodDocumenti)

                Next
                outFileDocumenti.Add(outRootDocumenti)
                outFileDocumenti.Save(pathExport & "\GestioneLinee.xml")
                lstFile.Add(pathExport & "\" & "GestioneLinee.xml")
            End If
        Catch ex As Exception
            Dim log As log4net.ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in esporta gestione linee.", ex)
            Throw ex
        Finally
            esportaGestioneLinee = lstFile
        End Try
    End Function

End Class
