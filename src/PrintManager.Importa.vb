' Imports production packages (zip or single xml files) into the database. A first pass reads the
' header of every zip so that all headers agree on year, week and plant. Then each package is
' unpacked into its own temp folder and its tables are imported in a fixed order, its attachment
' files are copied out, and a print run is started once a header exists. The pass shares
' mydataContext, cKit and the Manager.CFGManager settings. An optional ERP exporter collects each
' printed production and is saved only after every package has gone through.
Imports System.IO
Imports System.Xml.Linq
Imports stickerManager.fendalia.common
Imports System.Web
Imports System.Transactions
Imports log4net

Partial Public Class PrintManager
    Implements IPrintAction

    ''' <summary>
    ''' Does nothing unless FTP data exchange is enabled. A failed upload raises segnalazione036,
    ''' but the Catch wraps it, like any other error, as the inner exception of segnalazione035.
    ''' </summary>
    Private Sub EsportaFileZip(ByVal strNomeFileZip As String)
        Try
            If Manager.CFGManager.UtilizzaFTPScambioDati Then
                Dim ftpClient As New FTPclient(Manager.CFGManager.FTPScambioDatiServer, Manager.CFGManager.FTPScambioDatiUser, Manager.CFGManager.FTPScambioDatiPassword)
                ' For example, plant code "01" and file C:\out\pkg.zip give the remote path
                ' "/01/pkg.zip".
                Dim strUploadPath As String = "/" & Manager.CFGManager.CodStabilimento & "/"
                If Not ftpClient.Upload(strNomeFileZip, strUploadPath & IO.Path.GetFileName(strNomeFileZip)) Then
                    Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione036)
                End If
            End If
        Catch ex As Exception
            Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione035, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when none of the listed files exists. When files exist but no usable header
    ''' was found, it returns an object with empty year, week and plant. Otherwise it returns the
    ''' values taken from the first zip with a single-row header.
    ''' </summary>
    Private Function ControlloFileDiProduzione(ByVal lstFileProduzione As String()) As ProdTestataInvio
        Dim intSettimana As String
        Dim intAnno As String
        Dim codiceStabilimento As String
        Dim lstFile As List(Of String)
        Dim xmlFile As XDocument
        Dim xmlRows As IEnumerable(Of XElement)
        Dim myTempPath As String
        Dim sResult As ProdTestataInvio
        Dim str As String
        intAnno = ""
        intSettimana = ""
        codiceStabilimento = ""
        sResult = Nothing
        ' Each existing file gets its own random temp folder. Files that are not zips still
        ' rebuild the result but are never opened.
        For Each str In lstFileProduzione
            If My.Computer.FileSystem.FileExists(str) Then
                myTempPath = Path.GetTempPath & Path.GetRandomFileName
                My.Computer.FileSystem.CreateDirectory(myTempPath)
                Try
                    If Path.GetExtension(str).ToLower = ".zip" Then
                        FileUtils.estraiZIPfile(str, myTempPath)
                        ' Named as the checks below name them (the folder, "\" and the file name), whatever
                        ' separator the system gives back.
                        lstFile = My.Computer.FileSystem.GetFiles(myTempPath).Select(Function(f) myTempPath & "\" & Path.GetFileName(f)).ToList
                        ' The first zip that has a header fixes year, week and plant; every
                        ' later header must match all three or the whole check fails. A zip
                        ' without a header is not compared.
                        If lstFile.Contains(myTempPath & "\ProdTestataInvio.xml") And codiceStabilimento = "" Then
                            ' A header without exactly one Testata row leaves the plant empty, so
                            ' the next zip with a header is again treated as the first one.
                            xmlFile = XDocument.Load(myTempPath & "\ProdTestataInvio.xml")
                            xmlRows = xmlFile.<ProdTestataInvio>.<Testata>
                            If (xmlRows.Count = 1) Then
                                intAnno = xmlRows.First.@Anno
                                intSettimana = xmlRows.First.@Settimana
                                codiceStabilimento = xmlRows.First.@IDStabilimento
                            End If
                        ElseIf lstFile.Contains(myTempPath & "\ProdTestataInvio.xml") Then
                            xmlFile = XDocument.Load(myTempPath & "\ProdTestataInvio.xml")
                            xmlRows = xmlFile.<ProdTestataInvio>.<Testata>
                            If (xmlRows.Count = 1) Then
                                ' The comparison is plain string equality of the three attributes,
                                ' so "2024" and " 2024" differ. A header that does not have
                                ' exactly one row is not compared at all.
                                If intAnno = xmlRows.First.@Anno And intSettimana = xmlRows.First.@Settimana And codiceStabilimento = xmlRows.First.@IDStabilimento Then
                                Else
                                    Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione030)
                                End If
                            End If
                        End If
                    End If
                    ' The result is rebuilt after every existing file from the values fixed so
                    ' far, so the value returned reflects the last file processed.
                    sResult = New ProdTestataInvio
                    sResult.Anno = intAnno
                    sResult.Settimana = intSettimana
                    sResult.IDStabilimento = codiceStabilimento
                Catch ex As Exception
                    ' A header mismatch, a bad zip or unreadable XML all end up here, wrapped as
                    ' segnalazione031 with the cause as the inner exception.
                    Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione031, ex)
                End Try
            End If
        Next
        ControlloFileDiProduzione = sResult
    End Function

    ''' <summary>
    ''' Returns True when every package has been processed. Any failure outside the print step
    ''' propagates, and the remaining packages are then not imported.
    ''' </summary>
    Public Function importa(ByVal lstFileProduzione As String()) As Boolean Implements IPrintAction.importa
        Dim Produzione As ProdTestataInvio = Nothing
        Dim myTempPath As String
        Dim lstFile As List(Of String)
        Dim res As ProdTestataInvio

        Try
            My.Application.DoEvents()

            ' The check must come before the loop, because its result feeds the exporter and is
            ' the fallback header for packages without one.
            res = ControlloFileDiProduzione(lstFileProduzione)

            My.Application.DoEvents()

        Catch ex As Exception
            Throw ex
        End Try
        ' One exporter is shared by all packages and saved only after the loop, so nothing is
        ' exported if any package throws.
        ' The ERP order file is written only when the setting asks for it.
        Dim exportGest As EsportaGestionale = Nothing
        If Manager.CFGManager.EsportaGestionale Then
            exportGest = New EsportaGestionale(res, cKit)
            exportGest.Inizializza()
        End If
        ' Files that do not exist are skipped silently. A file that is neither zip nor xml leaves
        ' an empty folder, so no table is imported, but the attachment copy and the kit update
        ' still run.
        For Each fileImport As String In lstFileProduzione
            If My.Computer.FileSystem.FileExists(fileImport) Then
                myTempPath = IO.Path.GetTempPath & IO.Path.GetRandomFileName
                My.Computer.FileSystem.CreateDirectory(myTempPath)
                Try
                    My.Application.DoEvents()
                    If IO.Path.GetExtension(fileImport).ToLower = ".zip" Then
                        FileUtils.estraiZIPfile(fileImport, myTempPath)
                    ElseIf IO.Path.GetExtension(fileImport).ToLower = ".xml" Then
                        ' A lone xml file keeps its own name, so it is imported only if it is
                        ' named like one of the expected table files.
                        My.Computer.FileSystem.CopyFile(fileImport, My.Computer.FileSystem.CombinePath(myTempPath, IO.Path.GetFileName(fileImport)))
                    End If

                    My.Application.DoEvents()

                    lstFile = My.Computer.FileSystem.GetFiles(myTempPath).Select(Function(f) myTempPath & "\" & IO.Path.GetFileName(f)).ToList
                    ' The header is imported first because Allegati and GestioneLinee take
                    ' their production and plant from it. If a package has no header, the
                    ' value left by the previous package is used, or before any, the values
                    ' the check above took from the packages' headers.
                    If lstFile.Contains(myTempPath & "\ProdTestataInvio.xml") Then
                        ' This assignment can also set Produzione to Nothing when the header file
                        ' does not have exactly one Testata row. In that case the fallback header
                        ' is used and no print runs for that package.
                        Produzione = importaTabellaProdTestataInvio(myTempPath & "\ProdTestataInvio.xml")
                    End If
                    If lstFile.Contains(myTempPath & "\Produzione.xml") Then
                        importaTabellaProduzione(myTempPath & "\Produzione.xml")
                    End If
                    If lstFile.Contains(myTempPath & "\Moduli.xml") Then
                        importaTabellaModuli(myTempPath & "\Moduli.xml", IO.Path.Combine(myTempPath, "Moduli"))
                    End If
                    My.Application.DoEvents()

                    If lstFile.Contains(myTempPath & "\Allegati.xml") Then
                        ' If(Produzione, res) picks the imported header when there is one,
                        ' otherwise the result of the check.
                        importaTabellaAllegati(myTempPath & "\Allegati.xml", If(Produzione, res).IDProduzione)
                    End If

                    If lstFile.Contains(myTempPath & "\GestioneLinee.xml") Then
                        importaTabellaGestioneLinee(myTempPath & "\GestioneLinee.xml", If(Produzione, res).IDStabilimento)
                    End If

                    If lstFile.Contains(myTempPath & "\PrintImmagine.xml") Then
                        importaTabellaPrintImmagine(myTempPath & "\PrintImmagine.xml")
                    End If
                    ' The Allegati subfolder is copied whether or not Allegati.xml was present.
                    SpostaAllegati(IO.Path.Combine(myTempPath, "Allegati"))
                    My.Application.DoEvents()

                    If Me.cKit <> "" Then
                        ' For every PrintPDF row whose P096 equals a customer kit code, this
                        ' appends a line break and the kit's CodiceKitInEsaurimento to P096, or an
                        ' empty string when that field is null. Once a row has been changed it no
                        ' longer matches the join.
                        Dim cmd1 As String = "UPDATE PrintPDF SET P096 = P096 + '" & vbCrLf & "' + isnull(CodiceKitInEsaurimento,'')  FROM PrintPDF INNER JOIN GestionaleKit ON PrintPDF.P096 = GestionaleKit.CodiceKitCliente"
                        mydataContext.ExecuteCommand(cmd1)
                    End If

                    ' Produzione carries over between packages. A later package without a header
                    ' therefore prints again and adds the same production to the exporter a second
                    ' time.
                    If Not Produzione Is Nothing Then
                        Try
                            Dim ob As New PrintManager
                            ob.stampa(0, Nothing)
                            If Manager.CFGManager.EsportaGestionale Then
                                exportGest.InserisciProduzione(Produzione)
                            End If
                        Catch ex As Exception
                            ' Print and export errors are shown and logged but not rethrown, so
                            ' the import goes on to the next package.
                            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_002 + ":" & vbCrLf & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                            Dim log As ILog = LogManager.GetLogger("frmStampaProduzione")
                            log.Fatal("Errore nel processo di generazione stampa.", ex)
                        Finally
                            ' The cursor is reset whether the print step succeeded or failed.
                            Cursor.Current = Cursors.Default
                        End Try
                    End If

                Catch ex2 As Exception
                    Dim log As ILog = LogManager.GetLogger("PrintManager")
                    log.Error("Errore in importazione produzione.", ex2)
                    ' Rethrowing here skips exportGest.Salva, so the ERP file is not written.
                    Throw ex2
                Finally
                    ' The temp folder is removed on success and on failure alike.
                    If My.Computer.FileSystem.DirectoryExists(myTempPath) Then
                        My.Computer.FileSystem.DeleteDirectory(myTempPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        Threading.Thread.Sleep(50)
                    End If
                End Try
            End If
        Next
        If exportGest IsNot Nothing Then exportGest.Salva()
        Return True
    End Function

    ''' <summary>
    ''' Replaces every PrintPDF row of the file's user with the rows from the file. The delete and
    ''' the insert run in one transaction.
    ''' </summary>
    Private Function importaTabellaProduzione(ByVal fileImport As String) As Boolean
        Dim xmlFile As XDocument
        Dim Produzione As IEnumerable(Of XElement)
        Dim idPrintPDF As String = ""
        Dim diff As Integer
        Dim item As PrintPDF
        Dim utente As String = ""

        Dim primacamp As String = (From elemento In mydataContext.TraduzioneCampo Where elemento.Tabella = "PrintPDF" Order By elemento.Campo Descending Select elemento.Campo).FirstOrDefault
        diff = Replace((primacamp), "P", "")

        Try
            xmlFile = XDocument.Load(fileImport)
            Produzione = xmlFile.<Produzione>.<Riga>
            If Produzione.Count > 0 Then
                ' All PrintPDF rows of the first row's IDUtente are deleted inside the
                ' transaction below, so a failed insert brings the deleted rows back.
                Dim valoreIDUtente As String = Produzione.First.@IDUtente
                ' utente holds the attribute name of the production id in the base language. It is
                ' also put into the error message.
                utente = GetCampoProprieta("IDProduzione", Manager.CFGManager.LinguaBase)

                ' RequiresNew keeps the delete and the insert in their own transaction with a
                ' five-minute timeout.
                Using scope = New TransactionScope(TransactionScopeOption.RequiresNew, New TimeSpan(0, 5, 0))
                    Dim idProdotti As List(Of String) = Produzione.Attributes(utente).Select(Function(hm) hm.Value).Distinct.ToList
                    ' The delete is keyed only on the IDUtente of the first row. Rows with any
                    ' other IDUtente in the same file are inserted without clearing their old
                    ' rows.
                    Dim idPrintToUpdate = From p In mydataContext.PrintPDF Where p.IDUtente = valoreIDUtente Select p
                    If idPrintToUpdate.Count > 0 Then
                        mydataContext.PrintPDF.DeleteAllOnSubmit(idPrintToUpdate)
                        mydataContext.SubmitChanges()
                    End If

                    'con transaction
                    Dim elencoPrintPDF As New List(Of PrintPDF)
                    For Each riga As XElement In Produzione

                        item = New PrintPDF
                        item.ID = riga.@ID
                        item.IDUtente = riga.@IDUtente
                        ' Property names are zero-padded, so i = 7 gives "P007". The trace in
                        ' idPrintPDF is not padded, so it reads like "42;P7". Attributes that are
                        ' absent leave the property at its default value.
                        For i = 1 To 199
                            idPrintPDF = item.ID & ";P" & i 'traccio record fault

                            If riga.Attribute("P" & i.ToString.PadLeft(3, "0"c)) IsNot Nothing Then
                                ' The XML parser has already decoded the attribute once.
                                ' HtmlDecode then decodes it again, and any literal "&#13;",
                                ' "&#10;" or "&apos;" still left afterwards is turned into CR, LF
                                ' or an apostrophe; for example "&amp;#13;" becomes "&#13;" and
                                ' then CR.
                                item.GetType.GetProperty("P" & i.ToString.PadLeft(3, "0"c)).SetValue(item, Replace(Replace(Replace(HttpUtility.HtmlDecode(riga.Attribute("P" & i.ToString.PadLeft(3, "0"c)).Value), "&#13;", vbCr), "&#10;", vbLf), "&apos;", "'"), Nothing)
                            End If
                        Next

                        elencoPrintPDF.Add(item)
                    Next

                    If elencoPrintPDF.Count > 0 Then
                        mydataContext.PrintPDF.InsertAllOnSubmit(elencoPrintPDF)
                        mydataContext.SubmitChanges()
                    End If

                    ' Complete comes only after both submits. If anything throws earlier,
                    ' disposing the scope rolls the delete back.
                    scope.Complete()
                End Using

            End If
            importaTabellaProduzione = True

        Catch ex As Exception
            ' The message names the id field and the last row and column traced, which points to
            ' where the failure happened.
            Throw New Exception(String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione026, utente) & vbCrLf & "Riga " & idPrintPDF, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns Nothing, and writes nothing, unless the file holds exactly one Testata row.
    ''' </summary>
    Private Function importaTabellaProdTestataInvio(ByVal fileImport As String) As ProdTestataInvio
        Dim xmlFile As XDocument
        Dim righeTestata As IEnumerable(Of XElement)
        Dim miaTestata As ProdTestataInvio = Nothing

        Try
            xmlFile = XDocument.Load(fileImport)
            righeTestata = xmlFile.<ProdTestataInvio>.<Testata>
            If righeTestata.Count = 1 Then
                Using scope = New TransactionScope
                    Dim utente = righeTestata.First.@Utente

                    Dim codProduzione As String = righeTestata.First.@IDProduzione
                    Dim codStabilimento As String = righeTestata.First.@IDStabilimento

                    ' A header already stored for the same production and plant needs the user's
                    ' consent before it is replaced. Answering Yes deletes it; answering No logs a
                    ' warning and throws, which stops the whole import.
                    miaTestata = (From appTestata In mydataContext.ProdTestataInvio Where appTestata.IDProduzione = codProduzione And appTestata.IDStabilimento = codStabilimento Select appTestata).FirstOrDefault
                    If Not miaTestata Is Nothing Then
                        If frmMsgBox.MostraMessaggio(String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione016, Format(miaTestata.DataPrimoInvio, "dd/MM/yyyy")), frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.No) = True Then
                            'Risposta di cancellare
                            mydataContext.ProdTestataInvio.DeleteOnSubmit(miaTestata)
                            mydataContext.SubmitChanges()
                        Else
                            'Effettuare nel Log di sistema
                            Dim log As ILog = LogManager.GetLogger("PrintManager")
                            log.Warn("Importazione annullata. Produzione già stampata.")
                            Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione017)
                        End If
                    End If

                    miaTestata = New ProdTestataInvio
                    miaTestata.IDStabilimento = codStabilimento
                    miaTestata.IDProduzione = codProduzione
                    ' Each attribute string is assigned to its property through Visual Basic's
                    ' implicit conversion. A value that cannot convert throws, and the transaction
                    ' is then left uncompleted.
                    miaTestata.TotRighe = righeTestata.First.@TotRighe
                    miaTestata.Anno = righeTestata.First.@Anno
                    miaTestata.Settimana = righeTestata.First.@Settimana
                    miaTestata.Utente = utente
                    miaTestata.DataPrimoInvio = righeTestata.First.@DataPrimoInvio
                    miaTestata.UserIns = righeTestata.First.@UserIns
                    miaTestata.DataIns = righeTestata.First.@DataIns
                    miaTestata.UserMod = righeTestata.First.@UserMod
                    miaTestata.DataMod = righeTestata.First.@DataMod
                    mydataContext.ProdTestataInvio.InsertOnSubmit(miaTestata)
                    mydataContext.SubmitChanges()
                    scope.Complete()
                End Using
            End If
            importaTabellaProdTestataInvio = miaTestata
        Catch ex As Exception
            ' The message includes the production id only when a header object has already been
            ' built.
            Throw New Exception(String.Format(My.Resources.LocalizedStrings.PrintManager_segnalazione025, If(miaTestata Is Nothing, "", CStr(miaTestata.IDProduzione))), ex)
        End Try
    End Function

    ''' <summary>
    ''' Copies, overwriting, only the top-level files of strPath into the EWD folder under the
    ''' configured attachments path; subfolders are ignored. A missing folder is a no-op, and any
    ''' copy error is wrapped as segnalazione018.
    ''' </summary>
    Private Sub SpostaAllegati(ByVal strPath As String)
        Try
            If My.Computer.FileSystem.DirectoryExists(strPath) Then
                For Each strFile As String In My.Computer.FileSystem.GetFiles(strPath)
                    Dim nomeFile As String = strFile
                    My.Computer.FileSystem.CopyFile(nomeFile, IO.Path.Combine(Manager.CFGManager.pathAllegati, "EWD", IO.Path.GetFileName(nomeFile)), True)
                Next
            End If
        Catch ex As Exception
            Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione018, ex)
        End Try
    End Sub

End Class
