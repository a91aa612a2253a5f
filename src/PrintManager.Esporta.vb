' Exports a user's print production to zip archives and sends them on through EsportaFileZip.
' Attachments may first be fetched from FTP. The user's PrintPDF rows are then read and cut down
' to one production. Helper methods write the header, production, line, module, attachment and
' image data into a private temp folder and return the file paths. Those files are zipped into one
' archive per plant/year/week/production under the export folder, and each archive is uploaded.
' Events mark the start, a successful end and any collected warnings, and the temp folder is
' removed whether or not the export succeeds.
Imports System.Linq
Imports System.IO
Imports System.Xml
Imports System.xml.Linq
Imports System.Threading
Imports log4net
Imports System.Transactions
Imports System.Data.Linq.SqlClient
Imports System.Data.Linq

Partial Public Class PrintManager
    Implements IPrintAction

#Region " Export "

    ''' <summary>
    ''' Esporta l'intera produzione per l'utente e 
    ''' l'ID produzione corrente.
    ''' </summary>
    ''' <param name="IDUtente">se pari a 0 utente corrente.</param>
    ''' <param name="IDProduz">se nulla produzione corrente.</param>
    Public Function esporta(Optional ByVal IDUtente As Integer = 0, Optional ByVal IDProduz As String = Nothing, Optional ByVal pathEsportazione As String = Nothing) As Boolean Implements IPrintAction.esporta
        Dim successo As Boolean
        Try

            ' Zero and Nothing mean "use the instance values", but IDProduz can still be Nothing
            ' here, and then every row of the user is exported.
            If IDUtente = 0 Then IDUtente = Me.IDUtente
            If IDProduz Is Nothing Then IDProduz = IDProduzione

            ' The FTP download runs only when an FTP path is configured. If it fails, the error is
            ' logged and a warning is queued for segnalazioniPresenti, and the export carries on
            ' without those attachments.
            If Manager.CFGManager.FTPPath <> "" Then
                Try
                    'scarica allegati txt e documenti da ftp
                    scaricaAllegatidaFTP(IDUtente, IDProduz)

                Catch ex As Exception
                    LogManager.GetLogger("PrintManager").Error("Errore in scaricamento allegati da FTP.", ex)
                    lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione002)
                End Try
            End If


            ' These property-name fields drive the reflection below. Returning here skips the
            ' start event and the temp folder, and it leaves successo False, so only pending
            ' warnings are raised.
            If cIDProduzione Is Nothing OrElse cModulo Is Nothing OrElse cArticolo Is Nothing Then
                Return False
            End If

            RaiseEvent exportProduzioneAvviata()

            ' The random folder name keeps parallel or repeated exports from sharing files; the
            ' Finally block below deletes it with all its contents.
            Dim tempDir As String = Path.GetTempPath + Path.GetRandomFileName()
            My.Computer.FileSystem.CreateDirectory(tempDir)
            Try
                ' Loads every PrintPDF row of the user and reads plant, production, year, week,
                ' module and article by property name through reflection. If a name held in a c*
                ' field is not a PrintPDF property, GetProperty returns Nothing and GetValue
                ' throws, which ends the export as failed.
                Dim alData = (From p In mydataContext.PrintPDF Where p.IDUtente = IDUtente Select _
                                         New prodStampa With {.produzione = p, _
                                                                 .Stabilimento = p.GetType().GetProperty(cStabilimento).GetValue(p, Nothing), _
                                                                 .IDProduzione = p.GetType().GetProperty(Me.cIDProduzione).GetValue(p, Nothing), _
                                                                 .Anno = p.GetType().GetProperty(Me.cAnno).GetValue(p, Nothing), _
                                                                 .Settimana = p.GetType().GetProperty(Me.cSettimana).GetValue(p, Nothing), _
                                                                 .Modulo = p.GetType().GetProperty(Me.cModulo).GetValue(p, Nothing), _
                                                                 .articolo = p.GetType().GetProperty(cArticolo).GetValue(p, Nothing) _
                                                             }).ToList()
                Dim laProd As List(Of PrintPDF)
                If IDProduz Is Nothing Then
                    laProd = (From a In alData Select a.produzione).ToList
                Else
                    laProd = (From a In alData Where a.IDProduzione = IDProduz _
                              Select a.produzione).ToList
                End If

                ' Collects the paths of every file written into tempDir; each archive built below
                ' receives this whole list.
                Dim lstFileDaEsportare As New List(Of String)

                '-------------------------------------------------
                'esporta tabella produzione in XML
                '-------------------------------------------------
                If laProd.Count > 0 Then
                    ' The header takes plant, production, year and week from the first row of the
                    ' exported production.
                    Dim testataProduz As prodStampa = alData.First(Function(a) IDProduz Is Nothing OrElse a.IDProduzione = IDProduz)
                    ' The header row count is laProd.Count, and the user name and the current time
                    ' are stamped into it.
                    Dim managerProduz As New ProduzioneManager(New DranetroArticoloImpl(), New DranetroNuovaRigaProduzioneImpl())
                    Dim ptest As ProdTestataInvio = managerProduz.CreaTestataEsport(Manager.CFGManager.CodStabilimento, testataProduz.IDProduzione, _
                                    laProd.Count, testataProduz.Anno, testataProduz.Settimana, My.User.Name, Now())
                    'esporta tabella testata in XML
                    lstFileDaEsportare.AddRange(esportaTabellaTestateStampa(ptest, tempDir))


                    'esporta tabella produzione in XML
                    lstFileDaEsportare.AddRange(esportaTabellaProduzione(laProd, tempDir))
                    ' DoEvents pumps the window message queue between the long steps so the UI can
                    ' repaint while the export runs on its thread.
                    My.Application.DoEvents()

                    'esporta gestione_linee in XML
                    lstFileDaEsportare.AddRange(esportaGestioneLinee(tempDir))

                    'esporta tabella MODULI in XML ed il file modulo
                    lstFileDaEsportare.AddRange(esportaTabellaModuli(laProd, tempDir, IDUtente, IDProduz, Manager.CFGManager.esportaFilesModuli))
                    My.Application.DoEvents()

                    'esporta tabella ALLEGATI in XML ed i file degli allegati
                    lstFileDaEsportare.AddRange(esportaTabellaAllegati(laProd, tempDir, IDUtente, IDProduz, Manager.CFGManager.esportaFilesAllegati))
                    My.Application.DoEvents()

                    'esporta immagini stampa
                    lstFileDaEsportare.AddRange(esportaPrintImmagine(tempDir))
                    My.Application.DoEvents()

                    ' The caller's path, when given, replaces the configured TXT export folder.
                    ' Either way the folder is created if it is missing.
                    Dim btx As String = IIf(pathEsportazione Is Nothing, Manager.CFGManager.pathTXT, pathEsportazione)
                    Dim txtPath As String = ""
                    Dim lstZip As New List(Of String)

                    If Not My.Computer.FileSystem.DirectoryExists(btx) Then
                        My.Computer.FileSystem.CreateDirectory(btx)
                    End If

                    My.Application.DoEvents()

                    Dim articoli
                    '-------------------------------------------------
                    'prendi solo il primo articolo che si trova per
                    'ogni produzione se in modifica di produzione
                    '-------------------------------------------------
                    If IDProduz IsNot Nothing Then
                        ' Groups the rows by plant, year, week and production, then flattens the
                        ' groups back into one item per row. The loop below builds one archive for
                        ' each item it yields.
                        articoli = (From d In alData Where d.IDProduzione = IDProduz _
                                        Group stabilimento = d.Stabilimento, anno = d.Anno, settimana = d.Settimana, id = d.IDProduzione _
                                        By d.Stabilimento, d.Anno, d.Settimana, d.IDProduzione _
                                        Into guys = Group _
                                        From g In guys Select g).Distinct

                    Else
                        articoli = (From d In alData _
                                         Group stabilimento = d.Stabilimento, anno = d.Anno, settimana = d.Settimana, id = d.IDProduzione _
                                         By d.Stabilimento, d.Anno, d.Settimana, d.IDProduzione _
                                         Into guys = Group _
                                         From g In guys Select g).Distinct

                    End If

                    For Each articolo In articoli

                        Dim stabilimentoArticolo As String = articolo.stabilimento

                        ' Maps the plant description to its code from TestiDesVar under the key
                        ' "Stabilimento". The code is left-padded to two digits, and "00" is used
                        ' when no entry matches; it names both the subfolder and the archive
                        ' prefix.
                        Dim rm = (From d In mydataContext.TestiDesVar Where d.Chiave = "Stabilimento" And _
                                              d.Descrizione = stabilimentoArticolo Select d.Codice).FirstOrDefault

                        If rm Is Nothing Then
                            rm = "00"
                        Else
                            rm = rm.PadLeft(2, "0")
                        End If

                        Dim cartellaStab As String = My.Computer.FileSystem.CombinePath(btx, rm)

                        If Not My.Computer.FileSystem.DirectoryExists(cartellaStab) Then
                            My.Computer.FileSystem.CreateDirectory(cartellaStab)
                        End If

                        ' Example: code "3", year "9", week "7" and production "123" give "03" +
                        ' "0009" + "07" + "000123" = "03000907000123.zip". Missing parts become
                        ' runs of zeros of the same width.
                        txtPath = My.Computer.FileSystem.CombinePath(cartellaStab, rm & _
                                        CStr(If(articolo.anno Is Nothing, "0000", articolo.anno.PadLeft(4, "0"))) & _
                                        CStr(If(articolo.settimana Is Nothing, "00", articolo.settimana.PadLeft(2, "0"))) & _
                                        CStr(If(articolo.id Is Nothing, "000000", articolo.id.PadLeft(6, "0"))) & ".zip")

                        ' An earlier archive with the same name is kept by renaming it in place to
                        ' name_ plus year, month, day, hour, minute and second, each padded,
                        ' before the new zip is written.
                        If My.Computer.FileSystem.FileExists(txtPath) Then
                            My.Computer.FileSystem.RenameFile(txtPath, Path.GetFileNameWithoutExtension(txtPath) & "_" & Year(Now()).ToString.PadLeft(2, "0") & Month(Now()).ToString.PadLeft(2, "0") & DateAndTime.Day(Now()).ToString.PadLeft(2, "0") & Hour(Now()).ToString.PadLeft(2, "0") & Minute(Now()).ToString.PadLeft(2, "0") & Second(Now()).ToString.PadLeft(2, "0") & ".zip")
                        End If


                        My.Application.DoEvents()
                        'zippa tutto
                        FileUtils.creaZipFile(txtPath, lstFileDaEsportare, 7, True)
                        ' Every archive path is remembered so the uploads can run after all zips
                        ' exist.
                        lstZip.Add(txtPath)
                    Next

                    'Esportazione del file XML nel sito FTP
                    Try
                        ' lstZip holds every archive built in the loop. An upload failure is
                        ' shown and logged, but it does not change the result.
                        For Each fileZip As String In lstZip
                            ' Uploads run in list order; the first exception stops the rest of the
                            ' list and jumps to the handler below.
                            EsportaFileZip(fileZip)
                        Next
                    Catch ex As Exception
                        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.PrintManager_segnalazione034, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                        LogManager.GetLogger("PrintManager").Error("Errore nell'esportazione del file di produzione nel sito FTP", ex)
                    End Try
                Else
                    ' No rows to export is only a warning: no files are written, and the method
                    ' still reports success.
                    LogManager.GetLogger("PrintManager").Warn("Nessuna riga di produzione da esportare.")
                End If
            Catch ex As Exception
                ' Rethrowing hands the error to the outer handler, which logs it and sets the
                ' result to False, after the Finally block here has removed the temp folder.
                Throw ex
            Finally
                If My.Computer.FileSystem.DirectoryExists(tempDir) Then
                    My.Computer.FileSystem.DeleteDirectory(tempDir, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    ' A short pause follows the folder removal before control moves on.
                    Thread.Sleep(50)
                End If
            End Try

            ' Success is reached even when there were no rows or when the uploads failed, because
            ' both cases are handled above without an exception.
            successo = True

        Catch ex As Exception
            LogManager.GetLogger("PrintManager").Error(My.Resources.LocalizedStrings.PrintManager_segnalazione033, ex)
            successo = False
        Finally
            ' The end event fires only on success, while queued warnings are raised on every path,
            ' including the early return.
            If successo Then
                RaiseEvent exportProduzioneTerminata()
            End If
            If lstSegnalazioni.Count > 0 Then
                RaiseEvent segnalazioniPresenti(lstSegnalazioni)
            End If
        End Try

        Return successo

    End Function
#End Region

End Class
