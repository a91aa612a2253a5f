' Exports the electrical-schema attachments linked to a production run. It collects article keys
' and parent-article keys from the production rows, reads the matching attachment records through
' mydataContext, and writes them to Allegati.xml in the export folder. On request it also copies
' the attachment files into an Allegati subfolder. Column names are resolved at run time through
' GetCampoProprieta and read by reflection, so each PrintPDF row must expose those properties. A
' failure on one attachment is logged and added to lstSegnalazioni without stopping the export;
' any other failure is logged and rethrown.
Imports System.Data.SqlClient
Imports System.Xml
Imports Microsoft.SqlServer.Management
Imports System.IO
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic.FileIO
Imports log4net
Imports System.Resources
Imports stickerManager.Manager
Imports MRG.Controls.UI
Imports std = stickerManager.SharedTypes
Imports sm = stickerManager.Manager
Imports System.Data.Linq.SqlClient
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Security.Cryptography.X509Certificates
Imports Janus.Windows.GridEX

Partial Public Class PrintManager
    Implements IPrintAction

    ''' <summary>
    ''' Returns the paths produced by the export: Allegati.xml first, then, when esportaFile is
    ''' True, the files found in the Allegati subfolder. When no attachment record matches, nothing
    ''' is written and the list is empty. An omitted esportaFile is False, so only the XML is
    ''' produced.
    ''' </summary>
    Private Function esportaTabellaAllegati(ByVal righeProduzione As List(Of PrintPDF), ByVal pathExport As String, Optional ByVal IDUtente As Integer = Nothing, Optional ByVal IDProduzione As String = Nothing, Optional ByVal esportaFile As Boolean = Nothing) As List(Of String)

        Dim lstResult As New List(Of String)

        Try
            'determino i dati da visualizzare sul report
            Dim campoIDProduzione As String = GetCampoProprieta("IDProduzione", stickerManager.Manager.CFGManager.LinguaBase)
            ' Each name returned here is looked up with GetProperty on the row's runtime type; a
            ' name the type lacks gives Nothing, the following GetValue call fails and the error
            ' reaches the outer Catch.
            Dim campoChiaveArticolo As String = GetCampoProprieta("ChiaveArticolo", stickerManager.Manager.CFGManager.LinguaBase)
            Dim campoChiaveArticoloPadre As String = GetCampoProprieta(stickerManager.Manager.CFGManager.lblArticoloPadre, stickerManager.Manager.CFGManager.LinguaBase)
            Dim campoLinea As String = GetCampoProprieta(stickerManager.Manager.CFGManager.lblLinea, stickerManager.Manager.CFGManager.LinguaBase)

            ' A line row holds only plant, line and stampaSchemi: rows and lines are matched on the line
            ' column (campoLinea), and the parent key is the row's (campoChiaveArticoloPadre).
            Dim codiciLinea As String = String.Join(",", gesLineeProduzione.Where(Function(x) righeProduzione.Select(Function(z) CStr(z.GetType.GetProperty(campoLinea).GetValue(z, Nothing))).Contains(x.Linea)).Select(Function(x) x.Linea).ToArray)
            ' Parent keys of the production rows on the production's lines. The list can hold
            ' duplicates and is used only for membership tests.
            Dim codiciArticoliPadri As List(Of String) = righeProduzione.Where(Function(z) gesLineeProduzione.Select(Function(x) x.Linea).Contains(CStr(z.GetType.GetProperty(campoLinea).GetValue(z, Nothing)))).Select(Function(z) CStr(z.GetType.GetProperty(campoChiaveArticoloPadre).GetValue(z, Nothing))).ToList


            'determino la lista degli articoli esportati per i quali ricercare gli allegati
            ' The article key is the column campoChiaveArticolo.
            Dim chiaviArticoloProduzione As List(Of String) = righeProduzione.Select(Function(x) CStr(x.GetType.GetProperty(campoChiaveArticolo).GetValue(x, Nothing))).Distinct.ToList

            'ricerco gli allegati ass. agli articoli in produzione
            Dim righeAllegatiArticolo As List(Of Allegati) = (From a In mydataContext.Allegati Where chiaviArticoloProduzione.Distinct.Contains(a.ChiaveArticolo) And a.TipoDoc = CFGManager.allegatoSchemaElettrici Select a).ToList

            'ricerco gli allegati ass. agli articoli padre da cui vengono prodotti gli articoli in produzione.
            Dim codiciArticoliProduzione As List(Of String) = righeProduzione.Where(Function(m) codiciArticoliPadri.Contains(CStr(m.GetType.GetProperty(campoChiaveArticoloPadre).GetValue(m, Nothing)))).Select(Function(n) CStr(n.GetType.GetProperty(campoChiaveArticoloPadre).GetValue(n, Nothing))).Distinct.ToList
            'determino gli articoli padre da cui sono prodotti gli articolo in produzione
            Dim codiciArticoliSoggettoAllegati As List(Of String) = codiciArticoliProduzione.Where(Function(m) codiciArticoliPadri.Contains(m)).Select(Function(n) n).Distinct.ToList
            ' Parent-key attachments are appended to the article-key ones with no de-duplication,
            ' so a record whose key is both an article key and a parent key appears twice.
            ' Example: a row with article A1, parent P1 and a line listed in gesLineeProduzione
            ' yields the attachments of A1 and of P1; if the line is not listed, only A1's.
            righeAllegatiArticolo.AddRange((From a In mydataContext.Allegati Where codiciArticoliSoggettoAllegati.Distinct.Contains(a.ChiaveArticolo) And a.TipoDoc = CFGManager.allegatoSchemaElettrici Select a).ToList)


            ' Without matching records neither the XML nor the folder is created.
            If righeAllegatiArticolo IsNot Nothing AndAlso righeAllegatiArticolo.Count > 0 Then

                ' Copies go into pathExport\Allegati, which is created only when the first file is
                ' actually copied.
                Dim percorsoAllegati As String = My.Computer.FileSystem.CombinePath(pathExport, "Allegati")
                Dim xmlAllegati As XDocument = New XDocument()
                ' XML declaration: version 1.0, UTF-8, standalone.
                Dim intest2 As XDeclaration = New XDeclaration("1.0", "utf-8", "yes")
                xmlAllegati.Declaration = intest2
                Dim rootAllegati As XElement = New XElement("Allegati")
                For Each r As Allegati In righeAllegatiArticolo
                    Dim elemAllegato As XElement = New XElement("Allegato")

                    ' Null strings and empty nullable values become empty attributes, so each
                    ' Allegato element carries the same ten attributes whatever the record holds.
                    elemAllegato.Add(New XAttribute("ChiaveArticolo", r.ChiaveArticolo), _
                                     New XAttribute("NomeDoc", CStr(IIf(r.NomeDoc Is Nothing, String.Empty, r.NomeDoc))), _
                                     New XAttribute("TipoDoc", CStr(IIf(r.TipoDoc Is Nothing, String.Empty, r.TipoDoc))), _
                                     New XAttribute("LinguaDoc", CStr(IIf(r.LinguaDoc Is Nothing, String.Empty, r.LinguaDoc))), _
                                     New XAttribute("RevisioneDoc", CStr(IIf(r.RevisioneDoc Is Nothing, String.Empty, r.RevisioneDoc))), _
                                     New XAttribute("StatoDoc", IIf(r.StatoDoc.HasValue, r.StatoDoc, String.Empty)), _
                                     New XAttribute("Copie", IIf(r.Copie.HasValue, r.Copie, String.Empty)), _
                                     New XAttribute("Sequenza", IIf(r.Sequenza.HasValue, r.Sequenza, String.Empty)), _
                                     New XAttribute("Note", CStr(IIf(r.Note Is Nothing, String.Empty, r.Note))), _
                                     New XAttribute("PathDoc", CStr(IIf(r.PathDoc Is Nothing, String.Empty, r.PathDoc))))

                    ' The element is added before the file is handled, so a record whose file is
                    ' missing or fails to copy is still listed in the XML.
                    rootAllegati.Add(elemAllegato)


                    ' Errors in this block are per attachment and the loop goes on with the next
                    ' record; a Nothing PathDoc also ends here, because Replace is called on it.
                    Try

                        ' PathDoc is stored with "/" separators and is relative to
                        ' CFGManager.pathAllegati; they become the system's separator.
                        Dim pathFile As String = My.Computer.FileSystem.CombinePath(CFGManager.pathAllegati, r.PathDoc.Replace("/"c, Path.DirectorySeparatorChar))

                        Dim memoryDoc As MemoryStream = caricaAllegatoArticolo(r.ChiaveArticolo, pathFile, False)

                        ' A source file that does not exist is skipped without any warning; only
                        ' exceptions produce a message.
                        If esportaFile AndAlso My.Computer.FileSystem.FileExists(pathFile) Then
                            If Not My.Computer.FileSystem.DirectoryExists(percorsoAllegati) Then My.Computer.FileSystem.CreateDirectory(percorsoAllegati)
                            Dim pathName As String()
                            pathName = Split(r.PathDoc, "/")
                            ' Only the file name of PathDoc is kept, so files from different
                            ' source folders land flat in one folder and a later file with the
                            ' same name overwrites an earlier one.
                            My.Computer.FileSystem.CopyFile(pathFile, My.Computer.FileSystem.CombinePath(percorsoAllegati, Path.GetFileName(r.PathDoc)), True)
                        End If
                    Catch ex As Exception
                        log4net.LogManager.GetLogger("PrintManager").Error("Errore in esportazione files allegati per l'articolo " + r.ChiaveArticolo + ".", ex)
                        ' The article key is formatted into the localized warning that is
                        ' collected in lstSegnalazioni for the caller.
                        lstSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione014, r.ChiaveArticolo))
                    End Try

                Next

                xmlAllegati.Add(rootAllegati)
                ' The path is joined with a backslash rather than CombinePath; an existing
                ' Allegati.xml in the folder is replaced.
                xmlAllegati.Save(pathExport & "\" & "Allegati.xml")
                lstResult.Add(pathExport & "\" & "Allegati.xml")

                If esportaFile AndAlso My.Computer.FileSystem.DirectoryExists(percorsoAllegati) Then
                    ' The folder's current content is listed, so files already present there
                    ' before this export are returned too; subfolders are scanned only one level
                    ' deep.
                    lstResult.AddRange(My.Computer.FileSystem.GetFiles(percorsoAllegati))
                    'esporto i file anche nelle sottocartelle
                    For Each s As String In My.Computer.FileSystem.GetDirectories(percorsoAllegati)
                        lstResult.AddRange(My.Computer.FileSystem.GetFiles(s))
                    Next

                End If

            End If

        Catch ex As Exception
            ' Failures outside the per-attachment block, such as the reflection reads or the
            ' database queries, are logged here and passed on to the caller.
            log4net.LogManager.GetLogger("PrintManager").Error("Errore in esporta tabella allegati.", ex)
            Throw ex
        End Try

        Return lstResult

    End Function


End Class
