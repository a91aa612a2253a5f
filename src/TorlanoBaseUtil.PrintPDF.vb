' Builds the per-user PrintPDF staging records that feed PDF generation, and seeds the MappaCampi
' rows that say which source field fills each PrintPDF property. Elabora walks the production
' details in order and fills each PrintPDF by reflection from the field list in
' CampiDaValorizzare. While consecutive rows share the article key kept in the class field
' testChiaveArticolo, it reuses the previous record through ClonaPrintPDF. AggiungiFogliAggiuntivi
' appends four extra sheet records after a row whose A050 value reads 4AGGIUNTIVI, and it shares a
' running ID counter with Elabora through a ByRef argument. Elabora queues every record on
' myDataContext and writes them with one SubmitChanges at the end, while InserisciRecordMappa
' replaces every PrintPDF mapping row inside one transaction.
Imports log4net
Imports System.Reflection
Imports System.Transactions

Partial Public Class TorlanoBaseUtil
    Implements IBaseUtil


#Region "Generazione Pdf"

    ''' <summary>
    ''' Records are numbered from 1 in input order. Only an unbroken run of equal ChiaveArticolo
    ''' values takes the clone path, so lstProduzione must keep rows of the same article next to
    ''' each other for them to share a record. Example: keys A, A, B, A give new, clone, new, new.
    ''' </summary>
    Private Sub Elabora(ByRef lstProduzione As IEnumerable(Of ProdDettaglio), ByVal NumeroImportazione As Integer) Implements IBaseUtil.Elabora

        'Inserimento nelle tabelle di appoggio da inviare al PDF
        Dim oPDF As New PrintPDF
        Dim myProp As PropertyInfo
        Dim trovato As Boolean
        Dim indice As Integer
        ' Holds the article and field being mapped. It is declared outside the loops so the outer
        ' Catch can log the last field reached when a row fails.
        Dim debugLog As String = ""

        'Cancello tutti i record nella tabella temporanea prima di iniziare ad elaborare la produzione
        'utile nel caso fossro stati lasciati dei record indietro da una precedente elaborazione fallita
        myDataContext.cancellaPrintPDF(Me.GetIdUtente())

        ' Any exception in this block ends the whole loop. Records queued before the failure stay
        ' pending and are still written by the SubmitChanges below, while the remaining rows are
        ' skipped.
        Try
            indice = 0
            trovato = False
            For Each oProdDettaglio As ProdDettaglio In lstProduzione
                debugLog = ""
                indice += 1
                ' testChiaveArticolo is a class field, not a local, so the indice > 1 test stops a
                ' key left over from an earlier call from turning the first row into a clone. When
                ' the keys match, trovato limits the field loop to ProdDettaglio and special
                ' fields.
                If indice > 1 AndAlso testChiaveArticolo = oProdDettaglio.ProdRiga.ChiaveArticolo Then
                    ' The previous oPDF has already been passed to InsertOnSubmit, so this row
                    ' works on a new object returned by the clone rather than editing the queued
                    ' one.
                    oPDF = ClonaPrintPDF(oPDF)
                    trovato = True
                Else
                    oPDF = New PrintPDF
                    trovato = False
                    ' Stores the key that starts this run, so the next row is compared against it.
                    testChiaveArticolo = oProdDettaglio.ProdRiga.ChiaveArticolo
                End If

                ' Each entry names a PrintPDF property in Campo plus its source table and field.
                ' Values are set in the order of this list.
                For Each campo As ProprietaCampi In CampiDaValorizzare
                    Dim valore As String = Nothing
                    If testChiaveArticolo IsNot Nothing Then
                        debugLog = " # Articolo: " & testChiaveArticolo & " " & campo.Campo & " - " & campo.Descrizione & " <-- " & campo.TabellaOrigine & " - " & campo.CampoOrigine & " # "
                    Else
                        debugLog = " # Articolo: " & oProdDettaglio.ProdRiga.ChiaveArticolo & " " & campo.Campo & " - " & campo.Descrizione & " <-- " & campo.TabellaOrigine & " - " & campo.CampoOrigine & " # "
                    End If

                    ' ElaboraSpeciale also receives trovato, so special fields are evaluated on
                    ' clones too. Their result is written only when it is not Nothing.
                    If campo.isSpeciale() Then
                        'Campi speciali con elaborazioni
                        valore = ElaboraSpeciale(oProdDettaglio, campo, trovato)
                    Else
                        'Campi da mappare uno a uno
                        Select Case campo.TabellaOrigine
                            ' Article-level sources are read only for the first row of a run. On
                            ' clones valore stays Nothing and the property is left as cloned.
                            Case "Articolo"
                                If Not trovato Then
                                    ' List.Find tests each element with findArticoloInProduzione
                                    ' and returns the first match, or Nothing when none matches.
                                    valore = getValore(listaArticoli.Find(AddressOf findArticoloInProduzione), campo.CampoOrigine)
                                End If
                            Case "ProdRiga"
                                If Not trovato Then
                                    valore = getValore(oProdDettaglio.ProdRiga, campo.CampoOrigine)
                                End If
                            ' Detail fields change per row, so they are read even on clones. See
                            ' the write condition below.
                            Case "ProdDettaglio"
                                valore = getValore(oProdDettaglio, campo.CampoOrigine)
                            Case "EstensioneArticolo"
                                ' Only this source has its own handler. An error here is logged at
                                ' Debug level with the field description and valore stays Nothing,
                                ' so the row continues instead of ending the loop.
                                Try
                                    If Not trovato Then
                                        valore = getValore(listaEstensione.Find(AddressOf findEstensioneInProduzione), campo.CampoOrigine)
                                    End If
                                Catch ex As Exception
                                    logger.Debug("Errore nel recupero estenzione per " & testChiaveArticolo & " :" & vbCrLf & debugLog & vbCrLf & ex.Message)
                                End Try

                            ' A TabellaOrigine outside these four labels throws. The outer Catch
                            ' logs it with debugLog and stops processing the remaining rows.
                            Case Else
                                Throw New Exception("Tabella " & campo.TabellaOrigine & " non gestita in PrintPDF")
                        End Select
                    End If

                    ' When no value is produced, the property keeps what it had: the default on a
                    ' new record, or the previous row's value on a clone. ProdDettaglio fields are
                    ' read for every row, so a clone takes them even when Nothing.
                    If valore IsNot Nothing OrElse (trovato AndAlso campo.TabellaOrigine = "ProdDettaglio") Then
                        ' The property is looked up by the exact Campo text. If no property has
                        ' that name, GetProperty returns Nothing and SetValue throws, which ends
                        ' the loop through the outer Catch. valore is a String, so the target
                        ' property must accept a String.
                        myProp = oPDF.GetType.GetProperty(campo.Campo)
                        myProp.SetValue(oPDF, valore, Nothing)
                    End If

                Next

                ' ID and IDUtente are set after the field loop, so they override anything the
                ' mapping wrote to these properties. indice may already have been advanced by the
                ' extra sheets of the previous row.
                oPDF.ID = indice
                oPDF.IDUtente = Me.GetIdUtente()
                ' The record is only queued here. The extra sheets queued next get IDs indice+1 to
                ' indice+4, and AggiungiFogliAggiuntivi moves indice forward by 4 through its
                ' ByRef parameter. Example: the first row gets ID 1 and its sheets get 2 to 5,
                ' indice becomes 5, and the next row gets 6.
                myDataContext.PrintPDF.InsertOnSubmit(oPDF)

                ' aggiungo i record per i fogli aggiuntivi
                myDataContext.PrintPDF.InsertAllOnSubmit(AggiungiFogliAggiuntivi(oProdDettaglio, indice))


            Next
        Catch ext As Exception
            ' Logs the last field description reached and shows a localized message. Execution
            ' then continues to SubmitChanges.
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & debugLog & vbCrLf & ext.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

        ' Insert errors are reported in their own Try. All pending records from the loop, complete
        ' or partial, are sent here in one call.
        Try
            myDataContext.SubmitChanges()

        Catch exi As Exception
            logger.Error("Errore nell'inserimento dei record PrintPDF" & vbCrLf & exi.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

    End Sub

    ''' <summary>
    ''' Returns four extra PrintPDF records when the article's A050 value is 4AGGIUNTIVI in any
    ''' letter case. Otherwise it returns an empty list, which InsertAllOnSubmit accepts with no
    ''' effect. idPDF is ByRef and rises by 4 only when records are produced, which keeps the
    ''' caller's counter ahead of the IDs used here.
    ''' </summary>
    Private Function AggiungiFogliAggiuntivi(ByRef appProdDettaglio As ProdDettaglio, ByRef idPDF As Integer) As List(Of PrintPDF)

        Dim aresOutput As New List(Of PrintPDF)
        Dim AggiuntivoCorrente As String
        Dim appAggiuntivi As String
        Dim appPrintPDF As PrintPDF


        ' Aggiuntivi must return a non-Nothing string, because ToUpper is called on it next.
        appAggiuntivi = Aggiuntivi(appProdDettaglio)             ' prendo il valore dell'aggiuntivo dall'articolo

        ' Upper-casing makes the comparison below case-insensitive, so 4aggiuntivi also matches.
        AggiuntivoCorrente = appAggiuntivi.ToUpper

        If AggiuntivoCorrente = "4AGGIUNTIVI" Then  'Verifico che sia un fronte

            ' aggiungo altri 4 record solo perchè uguale a 4 
            ' con esploro gli altri tipi possibili

            For i = 1 To 4   ' numero massimo di post-il
                appPrintPDF = New PrintPDF
                ' Sheet IDs follow the main record: for idPDF 7 the sheets get 8, 9, 10 and 11.
                appPrintPDF.ID = idPDF + i
                appPrintPDF.IDUtente = Me.GetIdUtente()

                ' imposto poi solo i dati comuni
                'A041 formato della stampa
                'A050 aggiunto in aggiunti
                ' se aggiunti è vuoto va emesso tra gli amtistati 14/ 15/ 16
                'sticker da "copiare" sono 2, a meno di aggiunti informazitovi

                appPrintPDF.P040 = "N_A3"


                ' Only a common subset of fields is filled on the sheets: a fixed P040, the
                ' article code and model from helpers, the plant code from configuration, and the
                ' row values below.
                appPrintPDF.P050 = CodiceArticolo_Len6(appProdDettaglio)    '( ga_codmat)   -
                appPrintPDF.P063 = TypeModel(appProdDettaglio)              '( ga_desmod)   

                ' These ProdRiga fields land in the same PrintPDF properties that
                ' InserisciRecordMappa maps them to: IDProduzione to P045, R004 to P042, R005 to
                ' P043, R003 to P044 and ChiaveArticolo to P049. Here they are read directly
                ' instead of through the field list.
                appPrintPDF.P045 = GetValoreProprietaRiga(appProdDettaglio, "IDProduzione")
                ' The plant code comes from the shared configuration and is the same for every
                ' sheet.
                appPrintPDF.P041 = Manager.CFGManager.CodStabilimento
                appPrintPDF.P042 = GetValoreProprietaRiga(appProdDettaglio, "R004")
                appPrintPDF.P043 = GetValoreProprietaRiga(appProdDettaglio, "R005")
                appPrintPDF.P044 = GetValoreProprietaRiga(appProdDettaglio, "R003")

                appPrintPDF.P049 = GetValoreProprietaRiga(appProdDettaglio, "ChiaveArticolo")


                ' metto in lista le altre righe da passare al PDF
                aresOutput.Add(appPrintPDF)

            Next
            ' Because the parameter is ByRef, this is written back to the caller's indice. It then
            ' equals the last sheet ID, idPDF+4.
            idPDF += 4 ' aggiorno l'indice di stampa per  A3 aggiuntivi

            Return aresOutput
        Else
            Return aresOutput
        End If


    End Function

    ''' <summary>
    ''' Reads the article's A050 value through GetValoreProprietaArticolo. AggiungiFogliAggiuntivi
    ''' relies on the result not being Nothing.
    ''' </summary>
    Private Function Aggiuntivi(ByRef appProdDettaglio As ProdDettaglio) As String

        ' va "adattata" per la logica di questo sticker tramite la mappa

        Return GetValoreProprietaArticolo(appProdDettaglio, "A050")

    End Function


    ''' <summary>
    ''' Deletes every MappaCampi row whose destination is PrintPDF, then inserts one row per mapped
    ''' field, each using a source label (Articolo, ProdRiga or ProdDettaglio) that Elabora handles
    ''' by name. Errors are only logged, so the method returns normally and the caller cannot tell
    ''' whether the map was rebuilt.
    ''' </summary>
    Private Sub InserisciRecordMappa()
        Dim oMappa As New MappaCampi
        Dim dt As Date

        Try
            ' If anything throws before Complete, disposing the scope rolls back both the delete
            ' and the inserts, so the old map survives a failed rebuild.
            Using dbtx As New TransactionScope

                ' One timestamp is taken so that every row of this rebuild shares the same
                ' DataIns.
                dt = Now
                ' The query selects by destination in the database, so rows from any earlier
                ' rebuild are removed before the same destinations are inserted again.
                myDataContext.MappaCampi.DeleteAllOnSubmit((From appMappa In myDataContext.MappaCampi Where appMappa.TabellaDestinazione = "PrintPDF" Select appMappa))
                ' The delete is sent now, inside the transaction, before the new rows are queued.
                myDataContext.SubmitChanges()

                'Articolo C004	Len="30">Codice Articolo NEW</ProprietaCampo>
                oMappa.TabellaOrigine = "Articolo"
                ' The first row reuses the instance created at declaration. Every later row needs
                ' New MappaCampi, since changing the same object would only alter the row already
                ' queued.
                oMappa.CampoOrigine = "A003"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P002"
                ' My.User.Name records who ran the rebuild, and the same value goes on every row.
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo C007	Len="10">Codice__Articolo</ProprietaCampo>
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A042"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P004"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo C004	Len="30">Codice Articolo NEW</ProprietaCampo>
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A009"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P005"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo C16   Wall_Meter
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A019"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P006"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo 	C012	Fornitura del Cavo(XXXX)
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A018"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P008"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo 	C011	Cee Desc Articolo
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A017"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P009"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo 	C014 Sch_ Elettrico Agg
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A044"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P010"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo 	C07 Lingue Ver
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A035"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P011"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo 	C01
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A041"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P012"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo 	C11	Pannello Agg: Solo se non vuoto
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A045"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P013"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Campi IMPORTANTI RIPRISTINATI PER RISCRIVERE IL PROGRAMMA DI BAK 12 LUGLIO 2018
                'Articolo_C04	Configuration(Campo 02 del codice articolo utf)
                oMappa = New MappaCampi
                ' A012 fills P014. From here the destinations skip some numbers, so not every
                ' PrintPDF property between P002 and P093 has a mapping.
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A012"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P014"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)


                'Articolo	C18	COD_ABB
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A006"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P018"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)


                'Articolo	C19	Cod_ind__FRN
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A007"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P019"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'INIZIO DATI GA002037 
                'Articolo_C29	Informazione Scatola FQ_Ver
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A021"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P021"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C33	Codice_ACoupe
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A037"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P023"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C34	Description_HABILLAGE
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A038"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P024"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C36	UE
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A039"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P025"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C35	User__manual_PN
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A040"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P026"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C26	Consumo_Energetico
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A023"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P027"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C27	Nr_Oral__Liquid
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A024"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P028"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C28	Classe_bruit
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A025"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P029"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo_C02	Informazione Scatola A05_Ver__(Campo 12 del codice articolo utf)
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A026"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P030"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo_C25	Informazione Scatola A07_Ver
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A027"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P031"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C46 Top Tray Ver
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A028"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P032"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo_C27	Informazione Scatola_NIC (Solo Refrigerazione)
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A029"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P033"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C10	SELLER_MODEL_SM (Solo Lavatrici)
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A030"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P034"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C23	Info PROD. CODE CCC
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A031"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P035"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C28	Imballo
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A043" ' ex C03
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P036"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)
                'FINE DATI GA002037 

                ' CAMPI MANCANTI *****

                '  Articolo	C08	MODELLO
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A010"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P037"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	C21	PNC
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A047"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P038"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo		C22	Validita
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A046"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P039"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdRiga	R004	GA_CDSTAB
                oMappa = New MappaCampi
                ' ProdRiga fields map into P042 to P049 (except P047) and P053. Elabora reads them
                ' only on the first row of a run of equal ChiaveArticolo.
                oMappa.TabellaOrigine = "ProdRiga"
                oMappa.CampoOrigine = "R004"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P042"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdRiga	R005	GA_CDFORN
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdRiga"
                oMappa.CampoOrigine = "R005"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P043"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)


                'ProdRiga	R003	GA_CODART
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdRiga"
                oMappa.CampoOrigine = "R003"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P044"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdRiga	IDProduzione	ID
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdRiga"
                ' The production row contributes both IDProduzione and its own ID, to P045 and
                ' P046.
                oMappa.CampoOrigine = "IDProduzione"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P045"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdRiga	ID	ID
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdRiga"
                oMappa.CampoOrigine = "ID"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P046"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdDettaglio	ID	ID
                oMappa = New MappaCampi
                ' The detail ID maps to P047. This and the D004, D010 and D011 rows below are the
                ' only detail-level sources, which Elabora reads on every row, clones included.
                oMappa.TabellaOrigine = "ProdDettaglio"
                oMappa.CampoOrigine = "ID"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P047"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'P048 

                'ProdRiga	R006	CODICE_RAPIDO
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdRiga"
                oMappa.CampoOrigine = "R006"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P048"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdRiga	ChiaveArticolo	CHIAVE_ARTICOLO_PDF
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdRiga"
                oMappa.CampoOrigine = "ChiaveArticolo"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P049"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdRiga	R002	GA_ALIIVA
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdRiga"
                oMappa.CampoOrigine = "R002"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P053"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdDettaglio	D004	SCATOLE_ART
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdDettaglio"
                oMappa.CampoOrigine = "D004"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P057"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdDettaglio	D010	SCATOLA_X
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdDettaglio"
                oMappa.CampoOrigine = "D010"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P085"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'ProdDettaglio	D011	SCATOLA_Y
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "ProdDettaglio"
                oMappa.CampoOrigine = "D011"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P086"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	A016 _ NUMERO_LOTTO
                oMappa = New MappaCampi
                ' A016, A034 and A033 fill the highest-numbered destinations, P091 to P093.
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A016"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P091"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	A034 _ LINEA_SUBASSIEME
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A034"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P092"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                'Articolo	A033 _ CLIENTE  (take rate)
                oMappa = New MappaCampi
                oMappa.TabellaOrigine = "Articolo"
                oMappa.CampoOrigine = "A033"
                oMappa.TabellaDestinazione = "PrintPDF"
                oMappa.CampoDestinazione = "P093"
                oMappa.UserIns = My.User.Name
                oMappa.DataIns = dt
                myDataContext.MappaCampi.InsertOnSubmit(oMappa)

                oMappa = New MappaCampi
                'Traccio il record d'inserimento nella mappa
                myDataContext.SubmitChanges()

                ' Complete commits the delete and the inserts together. It must come after the
                ' last SubmitChanges, which writes all the queued MappaCampi rows.
                dbtx.Complete()
            End Using
        Catch ex As Exception
            ' Only a log entry is written. Because the scope was not completed, nothing from this
            ' attempt is kept.
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & ex.Message)
        End Try

    End Sub
#End Region 'Generazione Pdf


End Class
