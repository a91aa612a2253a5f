' Loads two XML export files into database tables through the shared mydataContext data context,
' one for document attachments and one for print image placements. Each function reads the file
' into an XDocument and maps each child element of the root to a new entity, copying its
' attributes. Inside one TransactionScope it deletes the existing rows and inserts the new ones. A
' file whose root holds no matching elements changes nothing. Any failure is rethrown as an
' exception with a localized message that wraps the original error.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.Xsl
Imports System.Xml.Linq
Imports stickerManager.My.Resources
Imports System.Security.Cryptography
Imports iTextSharp.text.pdf
Imports iTextSharp.text

Imports System.Transactions
Imports log4net
Imports log4net.Repository.Hierarchy
Imports Janus.Windows.GridEX
Imports Dotnet.Commons.Reflection


Partial Public Class PrintManager
    Implements IPrintAction

#Region "Importazione parametri di stampa tramite XML"


    Private Function importaTabellaAllegati(ByVal fileImport As String, ByVal IDProduzione As String) As Boolean
        Try
            Dim importXml As System.Xml.Linq.XDocument
            Using reader As XmlReader = XmlReader.Create(fileImport, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Parse, .XmlResolver = Nothing, .IgnoreWhitespace = True})
                importXml = XDocument.Load(reader)
            End Using

            ' The XML axis selects Allegato elements directly under a root element named Allegati;
            ' any other root name yields an empty sequence, and the function returns True without
            ' touching the database.
            Dim rowsTableNode = importXml.<Allegati>.<Allegato>
            If rowsTableNode.Count > 0 Then

                'Li carichiamo su DB solo se il file contiene almeno 1 record nuovo


                'ok viene inserita sul db dovremo fare una cancellazione delle chiavi che abbiamo in memoria.

                Using transaction As New TransactionScope
                    '*************** TRANSACTION INIZIO ***************

                    Dim import As New List(Of Allegati)

                    ' Each Allegato element becomes one Allegati entity. Attributes that are
                    ' absent from the element come through as Nothing.
                    For Each rowxml In rowsTableNode

                        Dim j As New Allegati

                        j.ChiaveArticolo = rowxml.@ChiaveArticolo
                        j.NomeDoc = rowxml.@NomeDoc
                        j.TipoDoc = rowxml.@TipoDoc
                        j.LinguaDoc = rowxml.@LinguaDoc
                        j.RevisioneDoc = rowxml.@RevisioneDoc
                        If rowxml.@StatoDoc IsNot String.Empty Then
                            j.StatoDoc = rowxml.@StatoDoc
                        End If
                        If rowxml.@PathDoc IsNot String.Empty Then
                            ' The file arrives in pathAllegati's EWD folder (SpostaAllegati), so that is where it is found.
                            j.PathDoc = "EWD/" & Path.GetFileName(rowxml.@PathDoc)
                        End If
                        If rowxml.@Copie IsNot String.Empty Then
                            j.Copie = rowxml.@Copie
                        End If
                        If rowxml.@Sequenza IsNot String.Empty Then
                            j.Sequenza = rowxml.@Sequenza
                        End If

                        j.Note = rowxml.@Note
                        ' Imported rows always start with the status NEW and are stamped with the
                        ' current Windows user and today's date, with no time part.
                        j.Stato = "NEW"

                        'aggiungiamo le info di tracciatura
                        j.UserIns = My.User.Name
                        j.DataIns = Now().Date

                        import.Add(j)

                    Next

                    'In caso di cambiamento dei path dei documenti tutti gli allegati degli articoli in stampa vengono
                    'cancellati e ricaricati
                    Dim queryArt = From appArt In mydataContext.PrintPDF
                                   Group appArt.P150 By appArt.P150 Into myGrp = Group
                                   Select P150
                    ' Selects the attachment rows whose ChiaveArticolo matches any distinct P150
                    ' value currently in PrintPDF. The articles being printed decide what is
                    ' removed, not the articles listed in the file.
                    Dim queryAll As IEnumerable(Of Allegati) = From allRow In mydataContext.Allegati Join allArt In queryArt On allRow.ChiaveArticolo Equals allArt
                                                               Select allRow
                    If queryAll.ToList.Count > 0 Then
                        mydataContext.Allegati.DeleteAllOnSubmit(queryAll)
                        ' The deletion is submitted before the insert, so rows for the same
                        ' article are replaced rather than duplicated.
                        mydataContext.SubmitChanges()
                    End If

                    If import.Count > 0 Then

                        mydataContext.Allegati.InsertAllOnSubmit(import)
                        mydataContext.SubmitChanges()

                    End If


                    ' Without Complete, disposing the scope rolls back both the deletion and the
                    ' insert.
                    transaction.Complete()
                    '*************** TRANSACTION FINE ***************
                End Using

            End If


            ' The function either returns True or throws; it never returns False.
            Return True

        Catch ex As Exception
            Throw New Exception(LocalizedStrings.PrintManager_segnalazione019, ex)
        End Try

    End Function


    ''' <summary>
    ''' Replaces the whole PrintImmagine table with the PrintImmagine elements under a PrintImmagini
    ''' root. ID values come from the file rather than being generated.
    ''' </summary>
    Private Function importaTabellaPrintImmagine(ByVal fileImport As String) As Boolean
        Dim import As New List(Of PrintImmagine)
        Dim a As PrintImmagine

        Try
            Dim importXml As System.Xml.Linq.XDocument
            Using reader As XmlReader = XmlReader.Create(fileImport, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Parse, .XmlResolver = Nothing, .IgnoreWhitespace = True})
                importXml = XDocument.Load(reader)
            End Using

            Dim rowsTableNode = importXml.<PrintImmagini>.<PrintImmagine>
            If rowsTableNode.Count > 0 Then

                ' The wipe and the reload share one transaction, so a failed insert also restores
                ' the old rows.
                Using transaction As New TransactionScope
                    '*************** TRANSACTION INIZIO ***************

                    'svuotiamo le immagini dei layout già caricati
                    mydataContext.PrintImmagine.DeleteAllOnSubmit(From imgapp In mydataContext.PrintImmagine)
                    ' Submitting the delete first leaves the table empty before any row from the
                    ' file is inserted.
                    mydataContext.SubmitChanges()

                    For Each rowxml In rowsTableNode

                        a = New PrintImmagine
                        a.ID = rowxml.@ID
                        a.Campo = rowxml.@Campo
                        a.Layout = rowxml.@Layout
                        a.Posizione = rowxml.@Posizione
                        a.Alternativa = rowxml.@Alternativa
                        a.Sinistra = rowxml.@Sinistra
                        a.Sotto = rowxml.@Sotto
                        a.Larghezza = rowxml.@Larghezza
                        a.Altezza = rowxml.@Altezza
                        a.Scala = rowxml.@Scala
                        a.Rotazione = rowxml.@Rotazione
                        a.Note1 = rowxml.@Note1
                        a.Note2 = rowxml.@Note2

                        import.Add(a)

                    Next

                    mydataContext.PrintImmagine.InsertAllOnSubmit(import)
                    mydataContext.SubmitChanges()

                    transaction.Complete()
                    '*************** TRANSACTION FINE ***************
                End Using

            End If


            ' As with the attachments, an empty or wrongly rooted file leaves the table as it was
            ' and still returns True.
            Return True

        Catch ex As Exception
            Throw New Exception(LocalizedStrings.PrintManager_segnalazione021, ex)
        End Try

    End Function


#End Region


End Class
