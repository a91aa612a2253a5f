' Turns a production's rows from the sticker database into a per-production output folder of
' generated files, reporting progress through the IPrintAction events. stampa checks that the
' column-name fields are set, optionally downloads attachments over FTP, reads the print groups
' through mydataContext, creates one output folder from the first group and passes each group's
' rows to stampaRigheProduzione, then can open the folder's files. setGestioneStampaPerLinea
' decides which lines get article attachments, and recuperAllegatiArticolo consults that list
' while reusing attachments across consecutive rows of the same article. Warnings collect in
' lstSegnalazioni and are raised through segnalazioniPresenti at the end of stampa and scriptSQL,
' while stampaTerminata fires only when they succeed. RitornaDettaglioProduzione and scriptSQL
' work over direct ADO.NET and SMO connections.
Imports stickerManager.KitAccManager
Imports stickerManager.Manager
Imports log4net
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Threading
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf


Partial Public Class PrintManager
    Implements IPrintAction

    Dim mydataContext As stickerDBDataContext
    Dim PDFdataContext As ModuliPDFDataContext
    ''' <summary>
    ''' Shared warning list: stampa and scriptSQL only append to it and raise segnalazioniPresenti
    ''' with the whole list whenever it is non-empty, so entries from earlier calls are raised
    ''' again.
    ''' </summary>
    Dim lstSegnalazioni As List(Of String)

    Public Event segnalazioniPresenti As stickerManager.IPrintAction.segnalazioniPresentiEventHandler Implements stickerManager.IPrintAction.segnalazioniPresenti
    Public Event importProduzioneAvviata As stickerManager.IPrintAction.importProduzioneAvviataEventHandler Implements stickerManager.IPrintAction.importProduzioneAvviata
    Public Event importProduzioneTerminata As stickerManager.IPrintAction.importProduzioneTerminataEventHandler Implements stickerManager.IPrintAction.importProduzioneTerminata
    Public Event exportProduzioneAvviata As stickerManager.IPrintAction.exportProduzioneAvviataEventHandler Implements stickerManager.IPrintAction.exportProduzioneAvviata
    Public Event exportProduzioneTerminata As stickerManager.IPrintAction.exportProduzioneTerminataEventHandler Implements stickerManager.IPrintAction.exportProduzioneTerminata

    Public Event stampaAvviata As stickerManager.IPrintAction.stampaAvviataEventHandler Implements stickerManager.IPrintAction.stampaAvviata
    Public Event stampaTerminata As stickerManager.IPrintAction.stampaTerminataEventHandler Implements stickerManager.IPrintAction.stampaTerminata

    ''' <summary>
    ''' Fallback user and production that stampa and scriptSQL use when their own arguments are 0 or
    ''' Nothing.
    ''' </summary>
    Private IDUtente As Integer
    Private IDProduzione As String
    Private IDStabilimento As String
    Private NomeStabilimento As String

    ''' <summary>
    ''' stampa returns False unless each of the nine fields from cStabilimento through cArticolo is
    ''' set; cPadre is not part of that check.
    ''' </summary>
    Private cStabilimento As String
    Private cIDProduzione As String
    Private cIDProdRiga As String
    Private cIDProdDettaglio As String
    Private cLinea As String
    Private cAnno As String
    Private cSettimana As String
    Private cModulo As String
    ''' <summary>
    ''' Name of the row property holding the article code, read by reflection in
    ''' recuperAllegatiArticolo.
    ''' </summary>
    Private cArticolo As String
    Private cPadre As String

    ''' <summary>
    ''' cArticoloPadre and cNote3 are also property names resolved by reflection, on the row and on
    ''' the Articolo record respectively.
    ''' </summary>
    Private cKit As String
    Private cArticoloPadre As String
    Private cNote3 As String

    Private gesLineeProduzione As List(Of getGestioneLineeProdResult)
    Private gesPrintImmagine As List(Of PrintImmagine)
    ''' <summary>
    ''' Lines whose stampaSchemi flag is set; derived in setGestioneStampaPerLinea and checked by
    ''' recuperAllegatiArticolo before loading attachments.
    ''' </summary>
    Private stampaAllegatiPerLinee As List(Of String)


    Sub New()
        ' Delegates with user 0 and no production, which stampa and scriptSQL then treat as "use
        ' the stored fields".
        Me.New(0, Nothing)
    End Sub

    ''' <summary>
    ''' Reads one production's rows joined to their detail records, optionally narrowed to one row
    ''' and one detail, and returns one ProduzioniInStampa per detail record.
    ''' </summary>
    Public Function RitornaDettaglioProduzione(ByVal IDProduzione As String, ByVal IDRiga As Nullable(Of Integer), ByVal IDDettaglio As Nullable(Of Integer), ByVal strOrdine As String) As List(Of ProduzioniInStampa)
        Dim produzione As New List(Of ProduzioniInStampa)

        Dim mycomm As SqlClient.SqlCommand
        Dim myReader As Data.Common.DbDataReader = Nothing

        Try
            Dim strSQL As String
            ' Plant "01" stores line, year and week in R004, R005 and R008; every other plant code
            ' uses R006, R002 and R003. The rest of the query is the same.
            Select Case Manager.CFGManager.CodStabilimento
                Case "01"
                    strSQL = "SELECT " & _
                                        "ProdRiga.IDProduzione as IDProd, " & _
                                        "ProdDettaglio.ID as IDElemento,  " & _
                                        "ProdDettaglio.ID as Sequenza," & _
                                        "ProdRiga.R004 AS Linea," & _
                                        "ProdRiga.ChiaveArticolo as PNC, " & _
                                        "right( ProdRiga.ChiaveArticolo,2) as Scatto, " & _
                                        " ProdRiga.R005 AS Anno, " & _
                                        " ProdRiga.R008 AS Settimana, " & _
                                        "ProdDettaglio.D004 as Matricola " & _
                                        " FROM ProdRiga INNER JOIN ProdDettaglio ON ProdRiga.ID = ProdDettaglio.IDProduzioneRiga " & _
                                        " WHERE ProdRiga.IDProduzione = @IDProduzione "

                    If IDRiga.HasValue Then
                        strSQL &= " AND ProdRiga.ID=@IDRiga "
                    End If
                    If IDDettaglio.HasValue Then
                        strSQL &= " AND ProdDettaglio.ID=@IDDettaglio "
                    End If
                    ' strOrdine is appended verbatim after the WHERE filters, so it has to be
                    ' complete SQL text such as an ORDER BY clause, or empty.
                    strSQL &= " " & strOrdine
                Case Else
                    strSQL = "SELECT " & _
                                        "ProdRiga.IDProduzione as IDProd, " & _
                                        "ProdDettaglio.ID as IDElemento,  " & _
                                        "ProdDettaglio.ID as Sequenza," & _
                                        "ProdRiga.R006 AS Linea," & _
                                        "ProdRiga.ChiaveArticolo as PNC, " & _
                                        "right( ProdRiga.ChiaveArticolo,2) as Scatto, " & _
                                        " ProdRiga.R002 AS Anno, " & _
                                        " ProdRiga.R003 AS Settimana, " & _
                                        "ProdDettaglio.D004 as Matricola " & _
                                        " FROM ProdRiga INNER JOIN ProdDettaglio ON ProdRiga.ID = ProdDettaglio.IDProduzioneRiga " & _
                                        " WHERE ProdRiga.IDProduzione = @IDProduzione "

                    If IDRiga.HasValue Then
                        strSQL &= " AND ProdRiga.ID=@IDRiga "
                    End If
                    If IDDettaglio.HasValue Then
                        strSQL &= " AND ProdDettaglio.ID=@IDDettaglio "
                    End If
                    strSQL &= " " & strOrdine
            End Select

            mycomm = New SqlClient.SqlCommand(strSQL)
            ' IDProduzione arrives as a String but is sent as an Int parameter, so a non-numeric
            ' value fails when the command executes and ends up in the wrapping exception below.
            mycomm.Parameters.Add(New SqlClient.SqlParameter("@IDProduzione", SqlDbType.Int))
            mycomm.Parameters("@IDProduzione").Value = IDProduzione
            ' Parameters are added only under the same HasValue tests that added their
            ' placeholders to the query text, keeping the two in step.
            If IDRiga.HasValue Then
                mycomm.Parameters.Add(New SqlClient.SqlParameter("@IDRiga", SqlDbType.Int))
                mycomm.Parameters("@IDRiga").Value = IDRiga
            End If
            If IDDettaglio.HasValue Then
                mycomm.Parameters.Add(New SqlClient.SqlParameter("@IDdettaglio", SqlDbType.Int))
                mycomm.Parameters("@IDDettaglio").Value = IDDettaglio
            End If

            Using myconn As New SqlClient.SqlConnection(My.Settings.stickerDBConnectionString)
                myconn.Open()

                mycomm.Connection = myconn
                myReader = mycomm.ExecuteReader

                ' One object per joined row; an empty result returns an empty list rather than
                ' Nothing.
                While myReader.Read
                    ' The first three values go into Nullable(Of Decimal) fields. A DBNull in
                    ' those columns raises an exception here rather than becoming an empty value.
                    ' They are int columns: CDec converts them (a boxed Integer does not unbox
                    ' to Decimal?).
                    produzione.Add(New PrintManager.ProduzioniInStampa( _
                                                        CDec(myReader("IDProd")), _
                                                        CDec(myReader("IDElemento")), _
                                                        CDec(myReader("Sequenza")), _
                                                        myReader("Linea").ToString, _
                                                        myReader("PNC").ToString, _
                                                        myReader("Scatto").ToString, _
                                                        myReader("Anno").ToString, _
                                                        myReader("Settimana").ToString, _
                                                        myReader("Matricola").ToString))
                End While
                myReader.Close()
                myconn.Close()
            End Using

            Return produzione
        Catch ex As Exception
            ' The reader may still be Nothing if the failure came before ExecuteReader; the inner
            ' Try swallows that and any close error so the original exception is the one wrapped.
            Try
                myReader.Close()
            Catch exIgnorata As Exception
            End Try
            Throw New Exception("Errore nel recupero della produzione per la stampa in fase di passaggio d'ordine.", ex)
        End Try
    End Function

    Private Function NessunStabilimento() As String
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns whatever setGestioneStampaPerLinea last stored.
    ''' </summary>
    Public Function getGestioneStampaPerLinea() As System.Collections.Generic.List(Of getGestioneLineeProdResult) Implements IPrintAction.getGestioneStampaPerLinea

        Return gesLineeProduzione
    End Function

    ''' <summary>
    ''' Stores the per-line settings and rebuilds the attachment line list. Returns False if the
    ''' query throws, for example on Nothing input; gesLineeProduzione has then already been
    ''' replaced while stampaAllegatiPerLinee keeps its previous value.
    ''' </summary>
    Public Function setGestioneStampaPerLinea(ByVal nuovaGestioneLinee As System.Collections.Generic.List(Of getGestioneLineeProdResult)) As Boolean Implements IPrintAction.setGestioneStampaPerLinea
        Try
            gesLineeProduzione = nuovaGestioneLinee
            ' The line's print setting is stored as stampaSchemi.
            stampaAllegatiPerLinee = (From giv In gesLineeProduzione Where giv.stampaSchemi = True Select giv.Linea).ToList

            Return True
        Catch ex As Exception
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Runs the full print of a user's production and returns True on success. An early Return
    ''' False still passes through Finally, so queued warnings are raised even then, but
    ''' stampaTerminata is not.
    ''' </summary>
    Public Function stampa(Optional ByVal IDUtente As Integer = 0, Optional ByVal IDProduzione As String = Nothing) As Boolean Implements stickerManager.IPrintAction.stampa
        Dim esito As Boolean

        Try
            Dim strAppPath As String = ""

            If IDUtente = 0 Then IDUtente = Me.IDUtente
            ' String = Nothing is also true for an empty string in VB, so "" falls back to the
            ' stored production as well.
            If IDProduzione = Nothing Then IDProduzione = Me.IDProduzione

            If cIDProduzione Is Nothing OrElse _
               cIDProdRiga Is Nothing OrElse _
               cIDProdDettaglio Is Nothing OrElse _
               cStabilimento Is Nothing OrElse _
               cLinea Is Nothing OrElse _
               cAnno Is Nothing OrElse _
               cSettimana Is Nothing OrElse _
               cModulo Is Nothing OrElse _
               cArticolo Is Nothing Then

                Return False
            End If

            ' Raised only after the column-name check passes, so a False from that check comes
            ' with no start event.
            RaiseEvent stampaAvviata()


            ' An FTP failure is not fatal: it is logged, turned into a warning, and printing goes
            ' on with whatever attachments are already available.
            Try
                If CFGManager.FTPPath <> "" Then
                    scaricaAllegatidaFTP(IDUtente, IDProduzione)
                End If
            Catch ex As Exception
                LogManager.GetLogger("PrintManager").Error("Errore in scaricamento allegati da FTP.", ex)
                lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione002)
            End Try

            'Creo le struct in modo tale che poi siano disponibili al tracciato
            ' No production (Nothing) means every production of the user, not production 0.
            Dim gruppiStampaProduzione = mydataContext.getGruppiStampaProduzione(IDUtente, If(IDProduzione Is Nothing, New Integer?(), CInt(IDProduzione))).ToList

            ' With no groups nothing is created or printed, yet esito still ends True and
            ' stampaTerminata fires.
            If gruppiStampaProduzione.Count > 0 Then
                ' The output folder is built once from the first group; CreaCartellaDiProduzione
                ' empties it if it exists, so earlier output for the same production is removed.
                Dim gruppo0 = gruppiStampaProduzione.Item(0)
                'Creo le cartelle di posizionamento dei PDF all'interno della mia cartella base di posizionamento
                strAppPath = CreaCartellaDiProduzione(gruppo0.IDUtente, gruppo0.IDProduzione, gruppo0.Stabilimento, gruppo0.Anno, gruppo0.Settimana)

                For Each gruppo In gruppiStampaProduzione
                    Try
                        ' Every group must share the first group's user, production, plant, year
                        ' and week because all output goes to that one folder; a mismatch aborts
                        ' the run, and groups already printed stay in the folder.
                        If gruppo0.IDUtente = gruppo.IDUtente And _
                           gruppo0.IDProduzione = gruppo.IDProduzione And _
                           gruppo0.Stabilimento = gruppo.Stabilimento And _
                           gruppo0.Anno = gruppo.Anno And _
                           gruppo0.Settimana = gruppo.Settimana Then

                            ' Each group's rows are fetched by its line and format, then printed
                            ' together with the group keys.
                            Dim listaRighe = mydataContext.getRigheGruppoStampaProduzione(gruppo.IDUtente, gruppo.IDProduzione, gruppo.Stabilimento, gruppo.Linea, gruppo.Anno, gruppo.Settimana, gruppo.Formato).ToList()
                            stampaRigheProduzione(listaRighe, gruppo.IDUtente, gruppo.IDProduzione, gruppo.Stabilimento, gruppo.Anno, gruppo.Settimana, gruppo.Linea, gruppo.Formato)

                            ' Lets the Windows Forms message loop run between groups so the UI
                            ' keeps responding during long prints.
                            System.Windows.Forms.Application.DoEvents()
                        Else
                            Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione032)
                        End If
                    Catch ex As Exception
                        ' Sends the error to the outer handler, which logs it, adds a warning and
                        ' sets esito to False.
                        Throw ex
                    End Try

                Next

                If CFGManager.ApriFileGenerati Then 'L'utente ha chiesto l'apertura dei documenti una volta prodotti.
                    ApriFilePDFDaCartella(strAppPath)
                End If
            Else
                LogManager.GetLogger("PrintManager").Warn("Nessun gruppo di produzione da stampare.")
            End If
            esito = True

        Catch ex As Exception
            LogManager.GetLogger("PrintManager.Stampa").Error("Errore in stampa produzione.", ex)
            lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione010 & ": " & ex.Message)
            esito = False
        Finally

            ' stampaTerminata signals success only; warnings are raised whatever the outcome.
            If esito Then
                RaiseEvent stampaTerminata()
            End If

            If lstSegnalazioni.Count > 0 Then
                RaiseEvent segnalazioniPresenti(lstSegnalazioni)
            End If
        End Try

        Return esito
    End Function

    ''' <summary>
    ''' Launches every top-level file in the folder with its associated program; a file that fails
    ''' to open shows a message and is logged, and the loop moves on to the next file.
    ''' </summary>
    Private Sub ApriFilePDFDaCartella(ByVal strAppPath As String)
        'Invio al launch del documento PDF se ho generato qualcosa di creabile altrimenti lancerà un'eccezione, ma non blocco il programma.
        Dim directory = New DirectoryInfo(strAppPath)
        Dim myFile = directory.GetFiles()
        For Each fi As FileInfo In myFile
            Try
                Dim ps = New Process()
                With ps.StartInfo
                    .FileName = fi.FullName
                End With
                ps.Start()

            Catch ex As Exception
                frmMsgBox.MostraMessaggio("Attualmente non è possibile aprire il file: " & fi.FullName & vbCrLf & _
"Si consigli di aprirlo una volta finite le operazioni.", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                LogManager.GetLogger("PrintManager.ApriFilePDFDaCartella").Error("Errore impossibile aprire il file: " & fi.FullName, ex)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Runs the export script file against the sticker database through an SMO ServerConnection,
    ''' whose ExecuteNonQuery can run scripts split into GO batches. On success it raises
    ''' stampaTerminata, not the export events.
    ''' </summary>
    Public Function scriptSQL(Optional ByVal IDUtente As Integer = 0, Optional ByVal IDProduzione As String = Nothing) As Boolean Implements stickerManager.IPrintAction.scriptSQL
        Dim esito As Boolean

        Try
            If IDUtente = 0 Then IDUtente = Me.IDUtente
            ' Unlike stampa, only Nothing falls back here; an empty string is kept.
            If IDProduzione Is Nothing Then IDProduzione = Me.IDProduzione

            Dim connection = New Microsoft.SqlServer.Management.Common.ServerConnection( _
                New System.Data.SqlClient.SqlConnection(My.Settings.stickerDBConnectionString))


            Dim script As String = ""
            ' The setting is concatenated directly to the startup path with no separator added, so
            ' it has to begin with one.
            script = File.ReadAllText(Application.StartupPath & CFGManager.ScriptEsportazione)

            connection.ExecuteNonQuery(script)

            esito = True
        Catch ex As Exception
            LogManager.GetLogger("PrintManager.ScriptSQL").Error("Errore in esportazione produzione.", ex)
            lstSegnalazioni.Add(My.Resources.LocalizedStrings.PrintManager_segnalazione010 & ": " & ex.Message)
            esito = False
        Finally
            If esito Then

                RaiseEvent stampaTerminata()
            End If

            If lstSegnalazioni.Count > 0 Then
                RaiseEvent segnalazioniPresenti(lstSegnalazioni)
            End If
        End Try

        Return esito
    End Function

    ''' <summary>
    ''' Builds PathPDF\plant\plant+year+week+production and returns that folder. Example:
    ''' Stabilimento "3", Anno Nothing, Settimana "7", IDProduzione "152" gives plant folder "03"
    ''' and production folder "03000007000152". PadLeft never shortens, so longer values make longer
    ''' names.
    ''' </summary>
    Private Function CreaCartellaDiProduzione(ByVal IDUtente As String, _
                                       ByVal IDProduzione As String, _
                                       Optional ByVal Stabilimento As String = Nothing, _
                                       Optional ByVal Anno As String = Nothing, Optional ByVal Settimana As String = Nothing) As String

        Try
            Dim strAppPath = CFGManager.PathPDF
            Dim StrRet As String = ""
            Dim codStab As String = "00"
            If Not My.Computer.FileSystem.DirectoryExists(CFGManager.PathPDF) Then
                My.Computer.FileSystem.CreateDirectory(CFGManager.PathPDF)
            End If

            If Stabilimento IsNot Nothing Then
                ' A missing plant becomes "00", so output from callers without a plant shares one
                ' folder.
                codStab = Stabilimento.PadLeft(2, "0"c)
            Else
                codStab = "00"
            End If
            StrRet = StrRet & codStab
            strAppPath = My.Computer.FileSystem.CombinePath(strAppPath, codStab)

            'Creo la cartella dello stabilimento
            If Not My.Computer.FileSystem.DirectoryExists(strAppPath) Then
                My.Computer.FileSystem.CreateDirectory(strAppPath)
            End If

            ' IDProduzione has no Nothing fallback; a Nothing value throws here and is logged and
            ' rethrown below.
            StrRet = StrRet & If(Anno Is Nothing, "0000", Anno.PadLeft(4, "0"c)) & If(Settimana Is Nothing, "00", Settimana.PadLeft(2, "0"c)) & IDProduzione.PadLeft(6, "0"c)
            strAppPath = My.Computer.FileSystem.CombinePath(strAppPath, StrRet)
            'Creo la cartella della produzione.
            If Not My.Computer.FileSystem.DirectoryExists(strAppPath) Then
                My.Computer.FileSystem.CreateDirectory(strAppPath)
            Else
                ' An existing production folder is deleted with all its contents and then
                ' recreated empty after a short pause, so each run starts from an empty folder.
                My.Computer.FileSystem.DeleteDirectory(strAppPath, FileIO.DeleteDirectoryOption.DeleteAllContents)
                Threading.Thread.Sleep(50)
                My.Computer.FileSystem.CreateDirectory(strAppPath)
            End If

            Return strAppPath

        Catch ex As Exception
            LogManager.GetLogger("PrintManager.CreaCartellaDiProduzione").Error("Errore in stampa produzione.", ex)
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the attachment streams for a row, or Nothing when the row's line is not in
    ''' stampaAllegatiPerLinee. strArticoloPrev is updated by reference so that consecutive rows of
    ''' the same article reuse lstAllegatiPrecedenti instead of reloading; reuse only happens for
    ''' adjacent rows.
    ''' </summary>
    Private Function recuperAllegatiArticolo(ByVal strLinea As String, _
                                            ByRef strArticoloPrev As String, _
                                            ByRef prod As getRigheGruppoStampaProduzioneResult,
                                            ByRef lstAllegatiPrecedenti As List(Of MemoryStream)) As List(Of MemoryStream)

        ' cArticolo and cArticoloPadre must name public properties of the row type: GetProperty
        ' returns Nothing otherwise and the GetValue call throws.
        If strLinea IsNot Nothing AndAlso stampaAllegatiPerLinee.Contains(strLinea) Then
            Dim allegatiArticolo As List(Of MemoryStream)
            ' VB string comparison treats Nothing as "", so on the first call (strArticoloPrev
            ' Nothing) a row with an empty article code counts as the same article and gets
            ' lstAllegatiPrecedenti.
            If CStr(prod.GetType.GetProperty(cArticolo).GetValue(prod, Nothing)) <> strArticoloPrev Then
                Dim stampa As Boolean
                Dim strCodArticolo As String = Nothing
                allegatiArticolo = Nothing
                'Recupero l'articolo padre per andarmi a prendere gli allegati
                strCodArticolo = prod.GetType.GetProperty(cArticoloPadre).GetValue(prod, Nothing)

                ' With no parent code the row's own article supplies the attachments and is always
                ' printed; the Note3 test below applies only to parent articles.
                If strCodArticolo Is Nothing OrElse strCodArticolo = "" Then
                    'Se non ho cARticoloPadre lo vado a prendere dal dotto Articolo
                    strCodArticolo = prod.GetType.GetProperty(cArticolo).GetValue(prod, Nothing)
                    stampa = True
                Else
                    Dim actArt As Articolo
                    'Allora vado a controllare che di quest'articolo padre cosa stampo
                    Dim strCodice As String = prod.GetType.GetProperty(cArticolo).GetValue(prod, Nothing)
                    ' The row's own article record, not the parent's, decides whether the parent's
                    ' attachments are loaded.
                    actArt = ArticoloManager.findArticoloByCodice(strCodice)
                    ' A parent article is printed only when the article record has no Note3 text,
                    ' or when it has Note3 text and is not Speciale.
                    ' With no Note3 column configured (LblNote3 empty, the default) the article has no
                    ' Note3 text.
                    If actArt IsNot Nothing AndAlso cNote3 IsNot Nothing AndAlso
                        (CStr(actArt.GetType.GetProperty(cNote3).GetValue(actArt, Nothing)) & "").Trim <> "" Then
                        stampa = Not actArt.Speciale
                    Else
                        stampa = True
                    End If
                End If

                If stampa Then
                    allegatiArticolo = caricaAllegatiArticolo(strCodArticolo)
                End If
                ' The article is recorded even when nothing was loaded, so later rows of the same
                ' article return lstAllegatiPrecedenti as the caller passes it.
                strArticoloPrev = prod.GetType.GetProperty(cArticolo).GetValue(prod, Nothing)
                Return allegatiArticolo
            Else
                Return lstAllegatiPrecedenti
            End If
        Else
            Return Nothing
        End If
    End Function
End Class
