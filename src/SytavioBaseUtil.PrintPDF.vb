Imports System.Data.Linq
Imports log4net

Partial Public Class SytavioBaseUtil
    Implements IBaseUtil


    'Il metodo Elabora(lstProduzione, NumeroImportazione) riceve
    '1 - lstProduzione : lista di ProdDettaglio
    '2 - NumeroImportazione (integer)
    'in output deve riempire la tabella PrintPDF che costituisce la collezione di tutto quello che poi deve essere stampato
    '
    'ogni campo di PrintPDF viene valorizzato in base a CampiDaValorizzare, leggendo il valore
    'da Articolo, ProdRiga, ProdDettaglio o EstensioneArticolo, oppure con una regola speciale
#Region "Caporioni"
    Private Sub Elabora(ByRef lstProduzione As IEnumerable(Of ProdDettaglio), NumeroImportazione As Integer) Implements IBaseUtil.Elabora

        Dim listaPdf As New PrintPDF()
        Dim numRecord As Integer
        Dim daltro As Boolean
        Dim testo As String = ""

        Try

            'Svuota la tabella PrintPdf nel db
            myDataContext.cancellaPrintPDF(GetIdUtente())

            numRecord = 0
            daltro = False

            For Each produzione As ProdDettaglio In lstProduzione
                testo = ""
                numRecord += 1
                'ulteriore processo di elaborazione e inserimento dati nella lista
                If numRecord > 1 AndAlso testChiaveArticolo = produzione.ProdRiga.ChiaveArticolo Then
                    'significa che quell'articolo è già stato memorizzato in precedenza
                    'si effettuano le stesse operazioni, senza tenere conto di quello che c'è sul databse
                    '(clonando non si fanno controlli sul motore di database)
                    listaPdf = ClonaPrintPDF(listaPdf)
                    ' With daltro True, Articolo, ProdRiga and EstensioneArticolo fields are not
                    ' read again and keep the cloned values; ProdDettaglio fields are always read,
                    ' and special rules receive daltro.
                    daltro = True
                Else
                    'nuovo articolo, si devono controllare tutte le proprietà
                    listaPdf = New PrintPDF()
                    daltro = False
                    testChiaveArticolo = produzione.ProdRiga.ChiaveArticolo
                End If

                'elenchiamo tutti i campi che dobbiamo valorizzare per l'articolo corrente
                For Each prop As ProprietaCampi In CampiDaValorizzare
                    Dim valoreCampo As String = Nothing
                    'mi annoto il campo in modo tale che se ci sono problemi posso individuarlo nella riga prevista dal file
                    'di mapping senza creare confusione (file complesso)
                    If testChiaveArticolo IsNot Nothing Then
                        testo = " # Articolo: " & testChiaveArticolo & " " & prop.Campo & " - " & prop.Descrizione & " <-- " & prop.TabellaOrigine & " - " & prop.CampoOrigine & " # "
                    Else
                        testo = " # Articolo: " & produzione.ProdRiga.ChiaveArticolo & " " & prop.Campo & " - " & prop.Descrizione & " <-- " & prop.TabellaOrigine & " - " & prop.CampoOrigine & " # "
                    End If

                    'se è una proprietà speciale la elaboro con la funzione regolaSpeciale
                    If prop.isSpeciale Then
                        valoreCampo = ElaboraSpeciale(produzione, prop, daltro)
                    Else
                        'prop può essere calcolata nel record dei vari records di Articoli o EstensioneArticolo, 
                        'stabiliti con la stessa chiaveArticolo
                        Select Case prop.TabellaOrigine
                            Case "Articolo"
                                'se è nuova butto fuori il dato
                                If Not daltro Then
                                    valoreCampo = getValore(listaArticoli.Find(AddressOf findArticoloInProduzione), prop.CampoOrigine)
                                End If
                            Case "ProdRiga"
                                If Not daltro Then
                                    valoreCampo = getValore(produzione.ProdRiga, prop.CampoOrigine)
                                End If
                            Case "ProdDettaglio"
                                valoreCampo = getValore(produzione, prop.CampoOrigine)
                            Case "EstensioneArticolo"
                                ' A failure reading the extension is only logged at Debug level;
                                ' the field stays empty and the loop goes on.
                                Try

                                    If Not daltro Then
                                        valoreCampo = getValore(listaEstensione.Find(AddressOf findEstensioneInProduzione), prop.CampoOrigine)
                                    End If
                                Catch ex As Exception
                                    logger.Debug("Errore nel recupero estenzione per " & testChiaveArticolo & " :" & vbCrLf & testo & vbCrLf & ex.Message)
                                End Try
                            Case Else
                                ' An unknown source table ends processing of all remaining items,
                                ' not just this field.
                                Throw New Exception("Tabella " & prop.TabellaOrigine & " non gestita in PrintPDF")
                        End Select
                    End If


                    ' A Nothing value leaves the property untouched, so a cloned record keeps the
                    ' previous article's value and a new record keeps its default. ProdDettaglio
                    ' fields are read for every row, so a cloned record takes them even when Nothing.
                    If valoreCampo Is Nothing AndAlso Not (daltro AndAlso prop.TabellaOrigine = "ProdDettaglio") Then
                        'Non è stato valorizzato nulla. Il campo rimarrà vuoto
                    Else
                        'reflection mi permette di valorizzare la proprietà di un oggetto stringa
                        Dim pi As Reflection.PropertyInfo = listaPdf.GetType().GetProperty(prop.Campo)
                        pi.SetValue(listaPdf, valoreCampo, Nothing)
                    End If

                Next

                ' ID is the 1-based position in lstProduzione, so the third item gets ID 3.
                listaPdf.ID = numRecord
                listaPdf.IDUtente = GetIdUtente()
                'LINQ  inserisco nella tabella PrintPdf
                myDataContext.PrintPDF.InsertOnSubmit(listaPdf)

            Next

        Catch ex As Exception
            ' testo still describes the item and field that failed, which locates the row in the
            ' mapping.
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & testo & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

        ' SubmitChanges runs even after an error above, so records queued before the error are
        ' still inserted.
        Try
            'LINQ submitChanges
            myDataContext.SubmitChanges()
        Catch ex As Exception
            logger.Error("Errore nell'inserimento dei record PrintPDF" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

    End Sub


#End Region

End Class
