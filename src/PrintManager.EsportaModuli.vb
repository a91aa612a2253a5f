' Exports production data in two ways and builds the PDF pages that the print flow needs. The
' module export collects the distinct module names used by the production rows. When asked, it
' writes each module's PDF into a Moduli folder, then describes the modules and their field maps
' in Moduli.xml and returns every path written. Attachment loading and warning-page creation hand
' PDF bytes back as MemoryStreams, and both add user-facing notices to the shared lstSegnalazioni
' list instead of failing. The summary export picks its format by plant code: a tab-separated file
' for 08, or a label script for 01 that can be sent straight to a printer.
Imports stickerManager.Manager.LogManager
Imports System.Windows.Forms
Imports System.IO
Imports System.Data.SqlClient
Imports iTextSharp.text.Document
Imports iTextSharp.text.pdf
Imports System.Transactions
Imports stickerManager.Manager
Imports log4net

Partial Public Class PrintManager
    Implements IPrintAction
#Region "Datamember"

#End Region

#Region "Function & Sub"
#Region "Private"

#Region "EsportaTabella"
    ''' <summary>
    ''' Returns the path of Moduli.xml, followed by the exported module PDFs when esportaFile is
    ''' True; the list is empty when no row names a module found in PDFdataContext. A problem with a
    ''' single module becomes an entry in lstSegnalazioni and the loop goes on, while any other
    ''' error is logged and rethrown to the caller. The Moduli folder is created only on demand, so
    ''' without esportaFile only the XML is written.
    ''' </summary>
    Private Function esportaTabellaModuli(ByVal righeProduzione As List(Of PrintPDF), ByVal pathExport As String, Optional ByVal IDUtente As Integer = 0, Optional ByVal IDProduzione As String = Nothing, Optional ByVal esportaFile As Boolean = False) As List(Of String)
        Dim listaFile As New List(Of String)
        Dim pathModuli As String
        pathModuli = My.Computer.FileSystem.CombinePath(pathExport, "Moduli")
        Try
            Dim lblIDProduzione As String = GetCampoProprieta("IDProduzione", Manager.CFGManager.LinguaBase)
            ' The translated label for lblModulo is used as the name of a PrintPDF property read
            ' by reflection below; if the lookup returns Nothing or a name that matches no
            ' property, the reflection call throws and the outer handler aborts the whole export.
            Dim lblModulo As String = GetCampoProprieta(Manager.CFGManager.lblModulo, Manager.CFGManager.LinguaBase)
            ' Each distinct module is loaded and exported once, however many production rows use
            ' it.
            ' The module name is the PrintPDF column named by lblModulo.
            Dim lstModuliID As List(Of String) = (From r In righeProduzione Select CStr(r.GetType.GetProperty(lblModulo).GetValue(r, Nothing))).Distinct.ToList
            Dim mgrModuli As New PDFManager
            For Each modID In lstModuliID
                ' A module that cannot be loaded gives notice 012, and one without PDF bytes gives
                ' notice 013; both are skipped for the file export, but the second can still
                ' appear in Moduli.xml, since that list comes from a separate query.
                Dim mod14 As ModuliPDF = mgrModuli.caricaModulo(modID)
                If mod14 IsNot Nothing AndAlso mod14.DatiPDF IsNot Nothing Then
                    Dim originalModule As New iTextSharp.text.pdf.PdfReader(mod14.DatiPDF.ToArray)
                    If originalModule Is Nothing Then
                        Dim segnalazione As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione013, modID)
                        lstSegnalazioni.Add(segnalazione)
                    Else
                        ' The inner Try keeps one failing module from stopping the others; the
                        ' failure is logged and reported as notice 015.
                        Try
                            If esportaFile Then
                                If Not My.Computer.FileSystem.DirectoryExists(pathModuli) Then
                                    My.Computer.FileSystem.CreateDirectory(pathModuli)
                                End If
                                ' When the stored file path still exists on disk, the file is
                                ' copied as is, overwriting any earlier export with the same name.
                                If My.Computer.FileSystem.FileExists(mod14.PathPDF) Then
                                    My.Computer.FileSystem.CopyFile(mod14.PathPDF, My.Computer.FileSystem.CombinePath(pathModuli, mod14.Modulo & ".pdf"), True)
                                Else
                                    ' iTextSharp.LGPLv2.Core's PdfStamper.Close leaves its output stream open, so the
                                    ' stream is closed here (the reopening below failed with a sharing violation).
                                    Dim streamTraccia As New FileStream(My.Computer.FileSystem.CombinePath(pathModuli, mod14.Modulo & ".pdf"), System.IO.FileMode.Create, System.IO.FileAccess.Write)
                                    Dim stampaTraccia As New PdfStamper(originalModule, streamTraccia)
                                    stampaTraccia.Close()
                                    streamTraccia.Close()
                                    ' FileMode.Create truncates what the stamper just wrote, so
                                    ' the exported file ends up holding exactly the stored DatiPDF
                                    ' bytes.
                                    Dim streamPDF As New FileStream(My.Computer.FileSystem.CombinePath(pathModuli, mod14.Modulo & ".pdf"), System.IO.FileMode.Create, System.IO.FileAccess.ReadWrite)
                                    streamPDF.Write(mod14.DatiPDF.ToArray, 0, mod14.DatiPDF.Length)
                                    streamPDF.Close()
                                End If
                            End If
                        Catch ex As Exception
                            Dim log As ILog = LogManager.GetLogger("PrintManager")
                            log.Error("Errore in esportazione file modulo " & mod14.Modulo & ".", ex)
                            lstSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione015, mod14.Modulo))
                        End Try
                    End If
                ElseIf mod14 Is Nothing Then
                    Dim segnalazione As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione012, modID)
                    lstSegnalazioni.Add(segnalazione)
                ElseIf mod14.DatiPDF Is Nothing Then
                    Dim segnalazione As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione013, modID)
                    lstSegnalazioni.Add(segnalazione)
                End If
            Next

            ' The XML is built from a second query against PDFdataContext, so it lists only the
            ' modules found there, whatever the loop above managed to export.
            Dim lstModuli As List(Of ModuliPDF) = (From m In PDFdataContext.ModuliPDF Where lstModuliID.Contains(m.Modulo) Select m).ToList
            If lstModuli IsNot Nothing AndAlso lstModuli.Count > 0 Then
                Dim doc As New XDocument
                Dim dc As New XDeclaration("1.0", "utf-8", "yes")
                doc.Declaration = dc
                Dim elesMods As New XElement("Moduli")
                For Each mod14 In lstModuli
                    Dim eleMod As New XElement("Modulo")
                    ' Null string fields are written as empty attributes because XAttribute
                    ' rejects a null value.
                    Dim attrMods() As XAttribute = {New XAttribute("Modulo", mod14.Modulo), _
                                                    New XAttribute("PathPDF", IIf(mod14.PathPDF Is Nothing, String.Empty, mod14.PathPDF)), _
                                                    New XAttribute("DatiPDF", IIf(mod14.DatiPDF Is Nothing, String.Empty, mod14.DatiPDF)), _
                                                    New XAttribute("Formato", IIf(mod14.Formato Is Nothing, String.Empty, mod14.Formato)), _
                                                    New XAttribute("Note", IIf(mod14.Note Is Nothing, String.Empty, mod14.Note))}
                    eleMod.Add(attrMods)
                    ' Each field mapping of the module becomes a Campi child holding its ID, the
                    ' field name inside the module and the internal field it maps to.
                    For Each mp As MappaModuli In mod14.MappaModuli
                        Dim eleCampo As New XElement("Campi")
                        Dim attrs() As XAttribute = {New XAttribute("ID", mp.ID), _
                                                     New XAttribute("CampoModulo", mp.CampoModulo), _
                                                     New XAttribute("CampoInterno", IIf(mp.CampoInterno Is Nothing, String.Empty, mp.CampoInterno))}
                        eleCampo.Add(attrs)
                        eleMod.Add(eleCampo)
                    Next
                    elesMods.Add(eleMod)
                Next
                doc.Add(elesMods)
                ' Moduli.xml is saved directly under pathExport, beside the Moduli folder, not
                ' inside it.
                doc.Save(pathExport & "\Moduli.xml")
                listaFile.Add(pathExport & "\Moduli.xml")
                If esportaFile AndAlso My.Computer.FileSystem.DirectoryExists(pathModuli) Then
                    ' GetFiles returns everything in the folder, so files left there by an earlier
                    ' export are returned as well.
                    listaFile.AddRange(My.Computer.FileSystem.GetFiles(pathModuli))
                End If
            End If
        Catch ex As Exception
            Dim log As ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in esporta tabella moduli.", ex)
            Throw ex
        Finally
            ' Setting the result in Finally returns the list on success; when the Catch rethrows,
            ' the caller gets the exception instead of the list.
            esportaTabellaModuli = listaFile
        End Try
    End Function

#End Region

#Region "Allegati"
    ''' <summary>
    ''' Carica file allegato all'articolo
    ''' </summary>
    ''' <param name="Articolo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function caricaAllegatoArticolo(ByVal Articolo As String, ByVal pathFile As String, Optional ByVal creaPaginaSegnalazione As Boolean = False) As MemoryStream
        ' Returns the whole attachment file as a MemoryStream; a PDF with more than one page is
        ' still returned, but it is logged and reported with notice 005. A missing file (notice
        ' 003) or an unreadable one (notice 004) yields Nothing, or a warning page when
        ' creaPaginaSegnalazione is True.
        Dim nomeFile As String = Path.GetFileName(pathFile)

        Try
            If My.Computer.FileSystem.FileExists(pathFile) Then
                ' Opening the file as a PDF both counts its pages and checks that it parses; a
                ' damaged or non-PDF file throws here and ends in the Catch below.
                Dim fileReader As New PdfReader(pathFile)
                If fileReader.NumberOfPages > 1 Then
                    Dim log As ILog = LogManager.GetLogger("PrintManager")
                    log.Warn("L'allegato " & nomeFile & " all'articolo " & Articolo & " ha " & fileReader.NumberOfPages & " pagine.")
                    lstSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione005, nomeFile, Articolo))
                End If
                Dim datiFile As New MemoryStream(My.Computer.FileSystem.ReadAllBytes(pathFile))
                Return datiFile
            Else
                Dim log As ILog = LogManager.GetLogger("PrintManager")
                log.Warn("Impossibile trovare il file  " & nomeFile & ", allegato all'articolo " & Articolo & ".")
                Dim segnalazione As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione003, nomeFile, Articolo)
                lstSegnalazioni.Add(segnalazione)
                If creaPaginaSegnalazione Then
                    ' The configured sizes are multiplied by 72/25.4 to turn millimetres into PDF
                    ' points, so 210 becomes about 595.3 and the warning page takes the configured
                    ' attachment size.
                    Return creaSegnalazione(segnalazione, New iTextSharp.text.Rectangle(CFGManager.allegatiPageWidth * 72 / 25.4, CFGManager.allegatiPageHeight * 72 / 25.4))
                Else
                    Return Nothing
                End If
            End If
        Catch ex As Exception
            Dim log As ILog = LogManager.GetLogger("PrintManager")
            log.Warn("Impossibile leggere il file  " & nomeFile & ", allegato all'articolo " & Articolo & ".")
            Dim segnalazione As String = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione004, nomeFile, Articolo)
            lstSegnalazioni.Add(segnalazione)
            If creaPaginaSegnalazione Then
                Return creaSegnalazione(segnalazione, New iTextSharp.text.Rectangle(CFGManager.allegatiPageWidth * 72 / 25.4, CFGManager.allegatiPageHeight * 72 / 25.4))
            Else
                Return Nothing
            End If
        End Try


    End Function
#End Region

#Region "CreaSegnalazione"
    ''' <summary>
    ''' Crea una pagina di avviso nella documentazione stampata
    ''' </summary>
    ''' <param name="messaggio"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function creaSegnalazione(ByVal messaggio As String, Optional ByVal dimPagina As iTextSharp.text.Rectangle = Nothing) As System.IO.MemoryStream
        ' Renders the message as one centred bold Courier paragraph on a page of size dimPagina,
        ' or A4 when none is given, and returns the finished PDF bytes. On any error it logs and
        ' returns Nothing, so callers such as caricaAllegatoArticolo may pass Nothing on.
        Dim tmpPath As String = ""
        Dim segnalazione As New iTextSharp.text.Document()
        If dimPagina Is Nothing Then
            segnalazione.SetPageSize(iTextSharp.text.PageSize.A4)
        Else
            segnalazione.SetPageSize(dimPagina)
        End If
        Try
            ' The PDF goes through a fixed file in the temp folder. It is deleted first, so an
            ' earlier copy is never read back, and deleted again once its bytes are in memory.
            Dim avviso As String = System.IO.Path.GetTempPath() & "\" & "avviso.pdf"
            If My.Computer.FileSystem.FileExists(avviso) Then
                My.Computer.FileSystem.DeleteFile(avviso)
            End If
            Dim pathDoc As New MemoryStream
            Dim writer As PdfWriter = PdfWriter.GetInstance(segnalazione, New FileStream(avviso, FileMode.Create))

            Dim avvisoText As New iTextSharp.text.Paragraph(messaggio, New iTextSharp.text.Font(iTextSharp.text.Font.COURIER, 18, iTextSharp.text.Font.BOLD))
            avvisoText.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            avvisoText.SpacingAfter = 15
            avvisoText.SpacingBefore = 15
            segnalazione.Open()
            segnalazione.Add(avvisoText)
            ' Closing the document flushes the writer into the file, which must happen before the
            ' bytes are read back below.
            segnalazione.Close()

            Dim newfileReader As New MemoryStream(My.Computer.FileSystem.ReadAllBytes(avviso))
            My.Computer.FileSystem.DeleteFile(avviso)
            Return newfileReader
        Catch ex As Exception
            Dim log As ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in creazione pagina avviso.", ex)
            Return Nothing
        Finally
            ' Closes the document when an exception left it open after Open.
            If segnalazione.IsOpen Then
                segnalazione.Close()
            End If
        End Try

    End Function

#End Region

#Region "DataBase"
    ''' <summary>
    ''' Looks up the translated name of a PrintPDF field for the given language; the result is
    ''' whatever getCampoTraduzione leaves in strVal, and any exception is logged and turned into
    ''' Nothing.
    ''' </summary>
    Private Function GetCampoProprieta(ByVal strProprieta As String, ByVal strLingua As String) As String

        Dim strVal As String = Nothing

        Try

            PDFdataContext.getCampoTraduzione("PrintPDF", strProprieta, strLingua, strVal)
            Return strVal

        Catch ex As Exception
            Dim log As ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in caricamento campo Pxxx da PrintPDF per il campo " & strProprieta & ".", ex)
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Performs the same lookup as the overload above, with the table named by the caller instead
    ''' of fixed to PrintPDF.
    ''' </summary>
    Private Function GetCampoProprieta(ByVal strProprieta As String, ByVal strLingua As String, ByVal strTabella As String) As String

        Dim strVal As String = Nothing

        Try

            PDFdataContext.getCampoTraduzione(strTabella, strProprieta, strLingua, strVal)
            Return strVal

        Catch ex As Exception
            Dim log As ILog = LogManager.GetLogger("PrintManager")
            log.Error("Errore in caricamento campo xxx da " & strTabella & " per il campo " & strProprieta & ".", ex)
            Return Nothing
        End Try

    End Function

#End Region

#End Region

#Region "Public"
#Region "Accoda"
#End Region

#Region "Esporta"
    ''' <summary>
    ''' Writes the production summary in the format of the plant set in CFGManager.CodStabilimento,
    ''' and only when CFGManager.EsportaRiepilogativo is on. Plants 07, 04 and 06 match but export
    ''' nothing, and an unknown code throws. In the two handled branches, errors are shown to the
    ''' user and logged as fatal rather than raised.
    ''' </summary>
    Public Function EsportaRiepilogativo(ByVal strIDProduzione As String, Optional ByVal idRiga As Integer? = Nothing, Optional ByVal idDettaglio As Integer? = Nothing) As Boolean Implements IPrintAction.EsportaRiepilogativo
        Select Case CFGManager.CodStabilimento
            Case "07"
            Case "04"
            Case "08"
                If CFGManager.EsportaRiepilogativo Then
                    Try
                        ' Plant 08 passes an empty string as the fourth argument, where plant 01
                        ' passes an ORDER BY clause.
                        Dim lstDettaglio As List(Of ProduzioniInStampa) = RitornaDettaglioProduzione(strIDProduzione, idRiga, idDettaglio, "")
                        Dim saveFileDialogExport As New SaveFileDialog
                        saveFileDialogExport = New SaveFileDialog
                        saveFileDialogExport.FileName = "Riepilogo.txt"
                        saveFileDialogExport.Title = "Save File"
                        saveFileDialogExport.DefaultExt = "txt"
                        saveFileDialogExport.Filter = "(File di testo)|*.txt"

                        Dim resExport As DialogResult = saveFileDialogExport.ShowDialog

                        ' Only Abort or Cancel stop the export; any other dialog result writes to
                        ' the chosen file name, replacing an existing file.
                        If resExport = System.Windows.Forms.DialogResult.Abort Or _
                            resExport = System.Windows.Forms.DialogResult.Cancel Then
                            Exit Function
                        End If

                        Dim writer As StreamWriter = File.CreateText(saveFileDialogExport.FileName)

                        For Each itm In lstDettaglio
                            ' Each row becomes one tab-separated line: IDProd, IDElemento and
                            ' Sequenza as whole numbers, then Linea, PNC, Scatto, Anno, Settimana
                            ' and Matricola. For example, an IDElemento of 12.0 is written as 12.
                            writer.WriteLine(Convert.ToInt64(itm.IDProd) & _
                                             vbTab & Convert.ToInt64(itm.IDElemento) & _
                                             vbTab & Convert.ToInt64(itm.Sequenza) & _
                                             vbTab & itm.Linea & _
                                             vbTab & itm.PNC & _
                                             vbTab & itm.Scatto & _
                                             vbTab & itm.Anno & _
                                             vbTab & itm.Settimana & _
                                             vbTab & itm.Matricola)
                        Next
                        writer.Close()
                    Catch ex As Exception
                        frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                        Dim log As ILog = LogManager.GetLogger("frmStampaProduzione")
                        log.Fatal("Errore nell'esportazione del documento riepilogativo.", ex)
                    End Try
                End If
            Case "06"
            Case "01"
                If CFGManager.EsportaRiepilogativo Then
                    Try

                        ' The export runs only when the prompt's result is True; otherwise no file
                        ' is written.
                        If frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_013, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.No) Then
                            ' The ORDER BY clause asks for rows by detail ID descending, which is
                            ' the order in which the labels are written.
                            Dim lstDettaglio As List(Of ProduzioniInStampa) = RitornaDettaglioProduzione(strIDProduzione, idRiga, idDettaglio, " ORDER BY ProdDettaglio.ID DESC")
                            Dim pncLast As String = ""
                            Dim lineaLast As String = ""

                            If Not System.IO.Directory.Exists(CFGManager.PathTMP) Then
                                System.IO.Directory.CreateDirectory(CFGManager.PathTMP)
                            End If

                            ' The script is written to Riepilogo.txt in the configured temp folder
                            ' and replaced on every export.
                            Dim pathTMP As String = System.IO.Path.Combine(CFGManager.PathTMP, "Riepilogo.txt")
                            Dim writer As StreamWriter = File.CreateText(pathTMP)
                            Dim script As String

                            ' A printer setup block is written once, before any label.
                            script = "^XA~TA000~JSN^LT0^MMT^MNW^MTT^PON^PMN^LH0,0^JMA^PR4,4^MD0^JUS^LRN^CI0^XZ"
                            writer.WriteLine(script)

                            If lstDettaglio.Count > 0 Then
                                For Each itm In lstDettaglio
                                    ' Labels are grouped by runs of equal PNC: when the PNC
                                    ' changes, a closing label with the previous PNC and line is
                                    ' written before the new item label. For rows with PNC A, A,
                                    ' B, the output is A item, A item, A closing, B item, then B
                                    ' closing after the loop. A PNC that comes back later starts a
                                    ' new run with its own closing label.
                                    If pncLast <> itm.PNC Then

                                        ' Both remembered values are empty only before the first
                                        ' row, so no closing label comes before the first run.
                                        If pncLast <> "" Or lineaLast <> "" Then
                                            script = "^XA^LL0320" & vbCrLf & "^PW799" & vbCrLf & _
                                            "^FT214,285^A0N,39,38^FH\^FD" & pncLast & _
                                            " " & lineaLast & "^FS" & vbCrLf & _
                                            "^PQ1,0,1,Y^XZ"
                                            writer.WriteLine(script)
                                        End If

                                        pncLast = itm.PNC
                                        ' The line is left-padded to two characters, so 7 becomes
                                        ' 07; the closing label keeps the line of the run's first
                                        ' row.
                                        lineaLast = itm.Linea.PadLeft(2, "0")
                                    End If

                                    ' Each row gets a barcode of its PNC followed by IDElemento
                                    ' padded to ten digits, so 42 becomes 0000000042, plus a text
                                    ' line with the PNC, the padded line and Matricola.
                                    script = "^XA^LL0320" & vbCrLf & "^PW799" & vbCrLf & _
                                            "^BY3,3,200^FT72,223^BCN,,N,N" & vbCrLf & _
                                            "^FD>:" & itm.PNC & ">5" & Convert.ToInt64(itm.IDElemento).ToString("0000000000") & "^FS" & vbCrLf & _
                                            "^FT214,285^A0N,39,38^FH\^FD" & itm.PNC & " " & _
                                            itm.Linea.PadLeft(2, "0") & " " & itm.Matricola & "^FS" & vbCrLf & _
                                            "^PQ1,0,1,Y^XZ"

                                    writer.WriteLine(script)
                                Next

                                ' Closes the last run, since no later PNC change closes it inside
                                ' the loop.
                                If pncLast <> "" Or lineaLast <> "" Then
                                    script = "^XA^LL0320" & vbCrLf & "^PW799" & vbCrLf & _
                                     "^FT214,285^A0N,39,38^FH\^FD" & pncLast & _
                                     " " & lineaLast & "^FS" & vbCrLf & _
                                     "^PQ1,0,1,Y^XZ"
                                    writer.WriteLine(script)
                                End If
                            End If

                            writer.Close()

                            If CFGManager.AttivaScriptEsportaRiepilogo Then
                                ' When enabled, the finished file is sent as raw data to the
                                ' printer named by ScriptEsportaRiepilogo; a False result only
                                ' shows a warning, and the file stays in the temp folder.
                                If Not RawPrinterHelper.SendFileToPrinter(CFGManager.ScriptEsportaRiepilogo, pathTMP, "StickerManager") Then
                                    frmMsgBox.MostraMessaggio("Attenzione. Il file non è stato stampato!", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                                End If
                            End If
                        End If

                    Catch ex As Exception
                        frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                        Dim log As ILog = LogManager.GetLogger("frmStampaProduzione")
                        log.Fatal("Errore nell'esportazione del documento riepilogativo.", ex)
                    End Try
                End If
            Case Else
                ' The exception is thrown outside the branch handlers and before any file work, so
                ' the caller must handle it.
                Throw New Exception("ERRORE. Codifica Stabilimento non gestita")
        End Select
    End Function
#End Region
#End Region

#End Region

End Class
