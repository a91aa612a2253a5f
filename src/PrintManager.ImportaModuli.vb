Imports System.Data.Linq.SqlClient
Imports System.Dynamic
Imports System.Data.Linq
Imports System.Data.SqlClient
Imports stickerManager.DataBaseManager
Imports stickerManager.Manager.CFGManager
Imports stickerManager.Util
Imports stickerManager.DTO.PrintManagerDTO
Imports System.IO
Imports stickerManager.FinanceManager
Imports stickerManager.Service
Imports System.Drawing.Printing
Imports tessera.DAL
Imports System.Transactions
Imports System.Xml
Imports System.Xml.Linq
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Partial Public Class PrintManager
    Implements IPrintAction

    ''' <summary>
    ''' Importazione dati per la gestione linee di produzione
    ''' </summary>
    ''' <param name="fileImport">file XML con i dati per la gestione linee</param>
    ''' <returns>TRUE se l'operazione è andata a buon fine</returns>
    Private Function importaTabellaGestioneLinee(ByVal fileImport As String,
                                                 ByVal strCodiceStabilimento As String) As Boolean
        Dim appGestioneLinee As GestioneLineeProd
        Dim fileXML As XDocument
        Dim items As IEnumerable(Of XElement)
        Dim result As Boolean
        Try
            fileXML = XDocument.Load(fileImport)
            ' The root must be GestioneLinee. Any other root gives no items, nothing is deleted,
            ' and the function still returns True.
            items = fileXML.<GestioneLinee>.<GestioneLinea>
            If items.Count > 0 Then
                ' Deletes and inserts commit together; any exception before Complete rolls back
                ' the whole scope, so the plant keeps its old lines. Numeric plant codes also
                ' match the integer form and the two-digit padded form, so "05" matches "05" and
                ' "5", and "5" matches "5" and "05". Non-numeric codes skip CInt, which would
                ' throw.
                Using scope As New TransactionScope
                    'cancello tutti i dati presenti nella tabella delle gestioni linee per lo stabillimento passato in ingresso
                    If IsNumeric(strCodiceStabilimento) Then
                        'codice intero
                        mydataContext.GestioneLineeProd.DeleteAllOnSubmit(
                            (From linea As GestioneLineeProd In mydataContext.GestioneLineeProd
                             Where linea.Stabilimento = strCodiceStabilimento Or linea.Stabilimento = CStr(CInt(strCodiceStabilimento)) Or linea.Stabilimento = strCodiceStabilimento.PadLeft(2, "0"c)
                             Select linea)
                        )
                    Else
                        'codice stringa
                        mydataContext.GestioneLineeProd.DeleteAllOnSubmit(
                            (From linea As GestioneLineeProd In mydataContext.GestioneLineeProd
                             Where linea.Stabilimento = strCodiceStabilimento Or linea.Stabilimento = strCodiceStabilimento.PadLeft(2, "0"c)
                             Select linea)
                        )
                    End If

                    ' The deletions are sent first, inside the same transaction, so the new rows
                    ' go in after the old ones are gone.
                    mydataContext.SubmitChanges()
                    'ciclo di inserimento
                    For Each app In items
                        appGestioneLinee = New GestioneLineeProd
                        With appGestioneLinee
                            ' The plant code comes from each element, not from
                            ' strCodiceStabilimento. A missing attribute yields Nothing.
                            .Stabilimento = app.@Stabilimento
                            .Linea = app.@Linea
                            .stampaSchemi = app.@stampaSchemi
                            .UserIns = My.User.Name
                            .DataIns = Now
                            .UserMod = My.User.Name
                            .DataMod = Now
                        End With
                        mydataContext.GestioneLineeProd.InsertOnSubmit(appGestioneLinee)
                    Next
                    mydataContext.SubmitChanges()
                    scope.Complete()
                End Using
            End If
            result = True
        Catch ex As Exception
            Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione021, ex)

        End Try

        ' Only True is ever returned. Failures surface as the wrapped exception thrown in the
        ' Catch.
        Return result

    End Function

    Private Function importaTabellaModuli(ByVal fileImport As String, ByVal pathPDF As String) As Boolean
        Dim fileXML As XDocument
        Dim items As IEnumerable(Of XElement)
        Dim result As Boolean
        Dim appMod As ModuliPDF
        Dim appMappa As MappaModuli
        Dim appModuliData As New ModuliPDFDataContext
        Try
            fileXML = XDocument.Load(fileImport)
            items = fileXML.<Moduli>.<Modulo>
            If items.Count > 0 Then
                ' All modules commit in one transaction. A failure on any module also undoes the
                ' mappings already deleted for earlier ones.
                Using scope As New TransactionScope

                    'ciclo di inserimento
                    Dim lstModuliPDF As New List(Of Allegati)
                    Dim campoModulo As String
                    Dim campoInterno As String
                    For Each app In items
                        'leggo il modulo PDF
                        Dim objPDF As New PDFManager
                        ' The export writes each module as Moduli\<Modulo>.pdf. PDFManager saves it on its own
                        ' connection, outside the scope: a second connection in one scope needs a
                        ' distributed transaction, which the database here does not offer.
                        Using New TransactionScope(TransactionScopeOption.Suppress)
                            objPDF.leggiModulo(Path.Combine(pathPDF, app.@Modulo & ".pdf"), True, Path.Combine(My.Application.Info.DirectoryPath, Manager.CFGManager.pathModuli))
                        End Using

                        'leggo il modulo caricato
                        Dim strNomeModulo As String = app.@Modulo
                        ' The module is looked up by name. If several share the name, the first
                        ' one returned is used.
                        appMod = appModuliData.ModuliPDF.Where(Function(appMod2) appMod2.Modulo = strNomeModulo).Select(Function(appMod2) appMod2).FirstOrDefault

                        'cerco la sua mappa
                        Dim moduli As IEnumerable(Of XElement) = app.<Campi>

                        If moduli.Count > 0 Then
                            'cancello i dati pregressi
                            If appMod IsNot Nothing Then
                                ' The old mapping is cleared only when the element has Campi
                                ' children. A module listed without fields keeps its existing
                                ' mapping.
                                appModuliData.MappaModuli.DeleteAllOnSubmit((From appMappa2 As MappaModuli In appModuliData.MappaModuli
                                                                             Where appMappa2.ID = appMod.ID Select appMappa2))
                                appModuliData.SubmitChanges()
                            End If

                            'ciclo di inserimento
                            For Each modulo In moduli
                                appMappa = New MappaModuli
                                appMappa.ID = appMod.ID
                                campoModulo = modulo.@CampoModulo
                                campoInterno = modulo.@CampoInterno
                                appMappa.CampoModulo = campoModulo
                                appMappa.CampoInterno = campoInterno
                                appModuliData.MappaModuli.InsertOnSubmit(appMappa)
                            Next
                        End If

                    Next
                    ' All inserted mappings are sent here at once, before Complete.
                    appModuliData.SubmitChanges()
                    scope.Complete()
                End Using
            End If
            result = True
        Catch ex As Exception
            Throw New Exception(My.Resources.LocalizedStrings.PrintManager_segnalazione020, ex)

        End Try

        Return result

    End Function

    ''' <summary>
    ''' genera un PDF relativo a tutti i documenti caricati a video dall'utente
    ''' </summary>
    ''' <param name="lstFilePDF">lista di tutti i file già creati che possono essere inseriti
    ''' all'interno del documento da creare</param>
    ''' <param name="lstTipoFilePDF">lista di tipo file nomeFile, numPagina, ordine, numCopie
    '''   con:
    ''' 1) NomeFile è il nome del file PDF (lo stesso presente all'interno della lista filePDF e lstFilePDF)
    ''' 2) NumPagina è il numero di pagina da inserire di quel file (può essere chiave+"#" o 1-“n” 
    '''         per file creati al volo)
    ''' 3) Ordine è un numero progressivo che rappresenta l'ordine di inserimento (in modo tale
    '''         da permettere di inserire più file o più pagine di uno stesso file)
    ''' 4) NumCopie è il numero di copie da inserire</param>
    ''' <param name="filePDF">tutti i file PDF da inserire all'interno del PDF unico
    ''' (il parametro viene comunque valorizzato anche su lstFilePDF)</param>
    ''' <param name="nomefilePDF">Nome del PDF generato</param>
    ''' <param name="dimPagina">dimensioni standard dell'intero documento PDF</param>
    Private Sub creaPDF(ByRef lstFilePDF As List(Of MemoryStream), ByRef lstTipoFilePDF As List(Of FileDaInserire), ByRef filePDF As List(Of String), _
                                                                                                    ByVal nomefilePDF As String, _
                                                                                                    Optional ByVal dimPagina As Rectangle = Nothing, _
                                                                                                    Optional ByVal ruotaPagine As Boolean = True)
        'raggruppo gli elementi per il numero di pagina e creo un pezzo di pdf rispettando il numero di copie
        Dim lstNumPagine = lstTipoFilePDF.GroupBy(Function(numPagina) numPagina.ordine, Function(elem) elem.ordine, Function(key, lstElem) New With {.key = key, .value = lstElem}).Select(Function(f) f.key).ToList
        ' GroupBy keeps keys in order of first appearance, not sorted. For example, ordine values
        ' 2, 1, 2 give one pass for 2 and then one for 1.
        For Each numPaginaPDF In lstNumPagine
            creaPDF(lstFilePDF, lstTipoFilePDF, filePDF, nomefilePDF, numPaginaPDF, dimPagina, ruotaPagine)
        Next

    End Sub

End Class
