' PrintManager's constructor, stampaRigheProduzione, attachment loading and FTP download.
Imports System.IO
Imports iTextSharp.text.pdf
Imports stickerManager.Manager
Imports stickerManager.fendalia.common

Partial Public Class PrintManager
    Implements IPrintAction

    ''' <summary>
    ''' Prepares the print of the given user's PrintPDF rows (all of them when IDProduzione is
    ''' Nothing): data contexts, the PrintPDF column of each role (looked up by its label in the base
    ''' language), the production's line settings, the print images and the lines whose
    ''' attachments are printed.
    ''' </summary>
    Public Sub New(ByVal IDUtente As Integer, ByVal IDProduzione As String)
        mydataContext = New stickerDBDataContext
        PDFdataContext = New ModuliPDFDataContext
        lstSegnalazioni = New List(Of String)
        gesLineeProduzione = New List(Of getGestioneLineeProdResult)
        gesPrintImmagine = New List(Of PrintImmagine)
        stampaAllegatiPerLinee = New List(Of String)

        Me.IDUtente = IDUtente
        Me.IDProduzione = IDProduzione

        cStabilimento = GetCampoProprieta(CFGManager.lblStabilimento, CFGManager.LinguaBase)
        cIDProduzione = GetCampoProprieta("IDProduzione", CFGManager.LinguaBase)
        cIDProdRiga = GetCampoProprieta("IDProdRiga", CFGManager.LinguaBase)
        cIDProdDettaglio = GetCampoProprieta("IDProdDettaglio", CFGManager.LinguaBase)
        cLinea = GetCampoProprieta(CFGManager.lblLinea, CFGManager.LinguaBase)
        cAnno = GetCampoProprieta(CFGManager.lblAnno, CFGManager.LinguaBase)
        cSettimana = GetCampoProprieta(CFGManager.lblSettimana, CFGManager.LinguaBase)
        cModulo = GetCampoProprieta(CFGManager.lblModulo, CFGManager.LinguaBase)
        cArticolo = GetCampoProprieta("ChiaveArticolo", CFGManager.LinguaBase)
        cPadre = GetCampoProprieta("ArticoloPadre", CFGManager.LinguaBase)
        cArticoloPadre = GetCampoProprieta(CFGManager.lblArticoloPadre, CFGManager.LinguaBase)
        cKit = GetCampoProprieta(CFGManager.lblKit, CFGManager.LinguaBase)
        cNote3 = GetCampoProprieta(CFGManager.LblNote3, CFGManager.LinguaBase, "Articolo")

        ' Missing roles are only reported here; stampa and esporta refuse to run without them.
        If cIDProduzione Is Nothing OrElse cIDProdRiga Is Nothing OrElse cIDProdDettaglio Is Nothing OrElse _
           cStabilimento Is Nothing OrElse cLinea Is Nothing OrElse cAnno Is Nothing OrElse _
           cSettimana Is Nothing OrElse cModulo Is Nothing OrElse cArticolo Is Nothing Then
            log4net.LogManager.GetLogger("PrintManager").Warn("Mappatura campi PrintPDF non corretta.")
            lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione001)
        End If

        Try
            ' The plant is the one of the user's first row of the production (of any production
            ' when none is given).
            If cStabilimento IsNot Nothing Then
                Dim righe = (From p In mydataContext.PrintPDF Where p.IDUtente = IDUtente Select p).ToList
                If IDProduzione IsNot Nothing AndAlso cIDProduzione IsNot Nothing Then
                    righe = righe.Where(Function(p) CStr(p.GetType.GetProperty(cIDProduzione).GetValue(p, Nothing)) = IDProduzione).ToList
                End If
                IDStabilimento = righe.Select(Function(p) CStr(p.GetType.GetProperty(cStabilimento).GetValue(p, Nothing))).FirstOrDefault
            End If

            Dim idProd As Nullable(Of Integer) = Nothing
            If IDProduzione IsNot Nothing AndAlso IsNumeric(IDProduzione) Then idProd = CInt(IDProduzione)
            setGestioneStampaPerLinea(mydataContext.getGestioneLineeProd(IDUtente, idProd, CFGManager.CodStabilimento, IDStabilimento).ToList)

            gesPrintImmagine = (From img In mydataContext.PrintImmagine Select img).ToList
        Catch ex As Exception
            log4net.LogManager.GetLogger("PrintManager").Error("Errore in recupero dati di produzione.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills, row by row, the template named in the row's module column with the row's values
    ''' (MappaModuli: template field CampoModulo from PrintPDF column CampoInterno), between the
    ''' plant's BaseUtil PreElabora and PostElabora, flattens it and queues it with the attachments
    ''' of the row's article; creaPDF then writes one file per number of attachments into the
    ''' production folder that stampa has prepared. A missing template gives a warning page; any
    ''' other failure on a row stops the group.
    ''' </summary>
    Private Sub stampaRigheProduzione(ByVal righeProd As List(Of getRigheGruppoStampaProduzioneResult), ByVal IDUtente As Integer, ByVal IDProduzione As String, _
                                      Optional ByVal Stabilimento As String = Nothing, Optional ByVal Anno As String = Nothing, _
                                      Optional ByVal Settimana As String = Nothing, Optional ByVal Linea As String = Nothing, _
                                      Optional ByVal Formato As String = Nothing)
        Dim lstFilePDF As New List(Of MemoryStream)
        Dim lstTipoFilePDF As New List(Of FileDaInserire)
        Dim filePDF As New List(Of String)
        Dim stamperModulo As PdfStamper = Nothing

        Try
            ' The folder stampa made with CreaCartellaDiProduzione, built by the same rule.
            Dim codStab As String = If(Stabilimento Is Nothing, "00", Stabilimento.PadLeft(2, "0"c))
            Dim cartella As String = codStab & If(Anno Is Nothing, "0000", Anno.PadLeft(4, "0"c)) & If(Settimana Is Nothing, "00", Settimana.PadLeft(2, "0"c)) & IDProduzione.PadLeft(6, "0"c)
            cartella = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.CombinePath(CFGManager.PathPDF, codStab), cartella)
            If Not My.Computer.FileSystem.DirectoryExists(cartella) Then My.Computer.FileSystem.CreateDirectory(cartella)
            ' One group per line and template format, e.g. 04202407000123_01_A4.pdf.
            Dim nomeFile As String = Path.GetFileName(cartella) & "_" & If(Linea Is Nothing, "00", Linea.PadLeft(2, "0"c)) & If(String.IsNullOrEmpty(Formato), "", "_" & Formato) & ".pdf"
            nomeFile = My.Computer.FileSystem.CombinePath(cartella, nomeFile)

            ' With DividiStampePerFornitore the files are split by the PrintPDF column labelled
            ' "Fornitore"; without it (or without such a column) every page goes to one set of files.
            Dim cFornitore As String = Nothing
            If CFGManager.DividiStampePerFornitore Then cFornitore = GetCampoProprieta("Fornitore", CFGManager.LinguaBase)

            Dim oUtil As IBaseUtil = Activator.CreateInstance(Type.GetType("stickerManager." & CFGManager.BaseUtil), New Object() {True})
            Dim mgrPDF As New PDFManager
            Dim modulo As String = Nothing
            Dim datiModulo As ModuliPDF = Nothing
            Dim strArticoloPrev As String = Nothing
            Dim lstAllegatiPrecedenti As List(Of MemoryStream) = Nothing

            For Each Riga In righeProd
                Try
                    System.Windows.Forms.Application.DoEvents()

                    Dim nomeModulo As String = CStr(Riga.GetType.GetProperty(cModulo).GetValue(Riga, Nothing))
                    Dim articolo As String = CStr(Riga.GetType.GetProperty(cArticolo).GetValue(Riga, Nothing))
                    Dim fornitore As String = If(cFornitore Is Nothing, "", CStr(Riga.GetType.GetProperty(cFornitore).GetValue(Riga, Nothing)))
                    Dim errore As String = Nothing

                    If String.IsNullOrEmpty(nomeModulo) OrElse String.IsNullOrEmpty(articolo) Then
                        errore = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione007, articolo, Riga.ID)
                    Else
                        If nomeModulo <> modulo Then
                            datiModulo = mgrPDF.caricaModulo(nomeModulo)
                            modulo = nomeModulo
                        End If
                        If datiModulo Is Nothing Then
                            errore = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione008, nomeModulo, articolo, Riga.ID)
                        ElseIf datiModulo.DatiPDF Is Nothing Then
                            errore = String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione009, nomeModulo, articolo, Riga.ID)
                        End If
                    End If

                    If errore IsNot Nothing Then
                        lstSegnalazioni.Add(errore)
                        Dim avviso As MemoryStream = creaSegnalazione(errore)
                        If avviso IsNot Nothing AndAlso avviso.Length > 0 Then
                            lstFilePDF.Add(avviso)
                            lstTipoFilePDF.Add(New FileDaInserire(TipoFile.Avviso, fornitore, 0))
                        End If
                    Else
                        Dim pagina As New MemoryStream
                        stamperModulo = New PdfStamper(New PdfReader(datiModulo.DatiPDF.ToArray), pagina)
                        oUtil.PreElabora(stamperModulo, Riga)
                        For Each CampoMappato As MappaModuli In datiModulo.MappaModuli
                            ' An empty internal field or a Nothing value clears the template field.
                            Dim valore As Object = Nothing
                            If Not String.IsNullOrEmpty(CampoMappato.CampoInterno) Then valore = Riga.GetType.GetProperty(CampoMappato.CampoInterno).GetValue(Riga, Nothing)
                            stamperModulo.AcroFields.SetField(CampoMappato.CampoModulo, If(valore Is Nothing, String.Empty, CStr(valore)))
                        Next
                        oUtil.PostElabora(stamperModulo, Riga)
                        stamperModulo.FormFlattening = True
                        stamperModulo.Close()
                        stamperModulo = Nothing

                        ' The row's label is followed by the attachments of its article (lines
                        ' with attachment printing only); both go to the file of that count.
                        Dim allegati As List(Of MemoryStream) = recuperAllegatiArticolo(CStr(Riga.GetType.GetProperty(cLinea).GetValue(Riga, Nothing)), strArticoloPrev, Riga, lstAllegatiPrecedenti)
                        lstAllegatiPrecedenti = allegati
                        Dim qtaAllegati As Integer = If(allegati Is Nothing, 0, allegati.Count)
                        lstFilePDF.Add(pagina)
                        lstTipoFilePDF.Add(New FileDaInserire(TipoFile.Modulo, fornitore, qtaAllegati))
                        If allegati IsNot Nothing Then
                            For Each allegato In allegati
                                lstFilePDF.Add(allegato)
                                lstTipoFilePDF.Add(New FileDaInserire(TipoFile.Allegato, fornitore, qtaAllegati))
                            Next
                        End If
                    End If
                Catch ex As Exception
                    If stamperModulo IsNot Nothing Then
                        stamperModulo.Close()
                        stamperModulo = Nothing
                    End If
                    Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione037, ex)
                End Try
            Next

            If lstFilePDF.Count > 0 Then
                creaPDF(lstFilePDF, lstTipoFilePDF, filePDF, nomeFile)
            Else
                log4net.LogManager.GetLogger("PrintManager").Warn("Il documento di produzione da stampare è vuoto: utente " & IDUtente.ToString & ", produzione " & If(IDProduzione, "-") & ".")
            End If
        Catch ex As Exception
            log4net.LogManager.GetLogger("PrintManager.StampaRigheProduzione").Error("Errore in stampa produzione.", ex)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' The electrical-schema attachments (current revision, Allegati through getAllegatiArticolo)
    ''' of an article as PDF streams in their sequence, each as many times as its Copie; a file
    ''' missing under pathAllegati is replaced by a warning page.
    ''' </summary>
    Private Function caricaAllegatiArticolo(ByVal strCodArticolo As String) As List(Of MemoryStream)
        Dim lstAllegati As New List(Of MemoryStream)
        For Each allegato In mydataContext.getAllegatiArticolo(strCodArticolo, CFGManager.allegatoSchemaElettrici).ToList
            Dim pathFile As String = Path.Combine(CFGManager.pathAllegati, If(allegato.PathDoc, ""))
            Dim documento As MemoryStream = caricaAllegatoArticolo(strCodArticolo, pathFile, True)
            If documento IsNot Nothing Then
                For copia As Integer = 1 To If(allegato.Copie.HasValue AndAlso allegato.Copie.Value > 1, allegato.Copie.Value, 1)
                    lstAllegati.Add(documento)
                Next
            End If
        Next
        Return lstAllegati
    End Function

    ''' <summary>
    ''' Downloads from the FTP site CFGManager.FTPPath (port FTPPorta unless the address names one)
    ''' the electrical-schema attachments of the articles and parent articles of the user's rows of
    ''' the production into pathAllegati, at the same relative path (PathDoc). A file the server
    ''' does not hand over is logged and left to the print's missing-file warning.
    ''' </summary>
    Private Sub scaricaAllegatidaFTP(ByVal IDUtente As Integer, ByVal IDProduzione As String)
        Dim indirizzo As String = If(CFGManager.FTPPath.Contains("://"), CFGManager.FTPPath, "ftp://" & CFGManager.FTPPath)
        Dim server As New UriBuilder(indirizzo)
        If New Uri(indirizzo).IsDefaultPort AndAlso IsNumeric(CFGManager.FTPPorta) Then server.Port = CInt(CFGManager.FTPPorta)
        Dim ftp As New FTPclient(server.Uri.AbsoluteUri, CFGManager.FTPUser, CFGManager.FTPPassword)

        For Each allegato In mydataContext.getAllegatiProduzione(cArticolo, cArticoloPadre, IDUtente, cIDProduzione, IDProduzione, cLinea, CFGManager.allegatoSchemaElettrici, Nothing).ToList
            If String.IsNullOrEmpty(allegato.PathDoc) Then Continue For
            Dim fileLocale As String = Path.Combine(CFGManager.pathAllegati, allegato.PathDoc)
            Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(fileLocale)))
            If Not ftp.Download(allegato.PathDoc, fileLocale) Then
                log4net.LogManager.GetLogger("PrintManager").Warn("Allegato " & allegato.PathDoc & " dell'articolo " & allegato.ChiaveArticolo & " non scaricato dal sito FTP.")
            End If
        Next
    End Sub

End Class
