' Builds one PrintPDF record per production detail row and saves them through myDataContext, after
' first clearing the records for the current user id. Each record is filled by reflection: every
' entry of the shared CampiDaValorizzare list names a PrintPDF property. Its value comes either
' from a property of an Articolo, ProdRiga or ProdDettaglio, or from ElaboraSpeciale, which
' dispatches on the field code to the small formatters further down. Consecutive rows that share
' an article key start from a clone of the previous record and recompute only row-level fields.
' The shared field testChiaveArticolo carries the current article key into
' findArticoloInProduzione, the predicate List.Find calls, so it must be set before every article
' lookup.
Partial Public Class EvdafenBaseUtil
    Implements IBaseUtil

    ''' <summary>
    ''' Records are queued with InsertOnSubmit inside the first Try and written by one SubmitChanges
    ''' in the second. Because the two Try blocks are separate, an exception while building rows
    ''' stops the loop after logging and a message box, yet the records queued before it are still
    ''' submitted.
    ''' </summary>
    Private Sub Elabora(ByRef lstProduzione As IEnumerable(Of ProdDettaglio), ByVal NumeroImportazione As Integer) Implements IBaseUtil.Elabora

        Dim nuovoPrintPDF As New PrintPDF

        Try
            ' Runs before any record is built, with the same id that is written into IDUtente
            ' below, so the delete and the inserts cover the same user rows.
            myDataContext.cancellaPrintPDF(GetIdUtente)

            ' count is the 1-based position in lstProduzione and becomes the record ID; with three
            ' rows the IDs are 1, 2 and 3.
            Dim count As Integer = 0
            Dim NumeroRiga As Integer
            ' elabora is True only for a row that continues the previous row's article group; it
            ' tells the field loop to skip Articolo and ProdRiga fields, whose values the clone
            ' already holds.
            Dim elabora As Boolean = False

            For Each prodDettaglioApp In lstProduzione

                count += 1

                NumeroRiga = count

                ' The count > 1 guard stops a key left in testChiaveArticolo by an earlier call,
                ' or by GetValoreProprietaArticolo, from grouping the first row. Only consecutive
                ' rows form a group: keys X, X, Y, X give new, clone, new, new.
                If count > 1 AndAlso testChiaveArticolo = prodDettaglioApp.ProdRiga.ChiaveArticolo Then
                    'Nessuna informazione articolo devo preoccuparmi solo delle info Produzione

                    nuovoPrintPDF = ClonaPrintPDF(nuovoPrintPDF)

                    ' A fresh copy is needed because the previous record has already been queued
                    ' with InsertOnSubmit; writing into that same object would change the queued
                    ' row instead of adding another.
                    elabora = True
                Else
                    nuovoPrintPDF = New PrintPDF
                    elabora = False

                    ' Sets the key used by findArticoloInProduzione for the Articolo lookup below
                    ' and by the grouping test of the next row.
                    testChiaveArticolo = prodDettaglioApp.ProdRiga.ChiaveArticolo
                End If

                Dim nomeTabella As String

                Dim valore As String

                ' Each entry names its target PrintPDF property in Campo; isSpeciale selects
                ' computed fields, while the others read CampoOrigine from the object named by
                ' TabellaOrigine.
                For Each campo In CampiDaValorizzare
                    Dim pv As Reflection.PropertyInfo
                    Dim ricalcola As Boolean = False
                    ' Reset for every field so that a skipped case leaves Nothing, which the test
                    ' below uses to decide whether to write.
                    valore = Nothing

                    If campo.isSpeciale() Then
                        valore = ElaboraSpeciale(prodDettaglioApp, campo, elabora)
                        ' P022 and P024 are computed only on a group's first row, so they are
                        ' excluded from recomputation and keep the cloned value.
                        ricalcola = campo.Campo <> "P022" AndAlso campo.Campo <> "P024"
                    Else
                        nomeTabella = campo.TabellaOrigine

                        Select Case nomeTabella
                            Case "Articolo"
                                If elabora = False Then
                                    ' The article must be present in listaArticoli: when Find
                                    ' returns Nothing, getValore cannot read its type and the
                                    ' exception ends the loop through the outer Catch.
                                    valore = getValore(listaArticoli.Find(AddressOf findArticoloInProduzione), campo.CampoOrigine)
                                End If
                            Case "ProdRiga"
                                If elabora = False Then
                                    valore = getValore(prodDettaglioApp.ProdRiga, campo.CampoOrigine)
                                End If
                            Case "ProdDettaglio"
                                valore = getValore(prodDettaglioApp, campo.CampoOrigine)
                                ricalcola = True
                            Case Else
                                ' An unknown source table throws, which stops the remaining rows
                                ' through the outer Catch; rows queued earlier are still
                                ' submitted.
                                Throw New Exception("Tabella " & campo.TabellaOrigine & " non gestita in PrintPDF")
                        End Select
                    End If

                    ' On the first row of a group, Nothing leaves the property at its default
                    ' value. On later rows, fields recomputed for each row are set even when
                    ' Nothing; skipped fields, P022 and P024 keep their cloned values.
                    If Not (valore Is Nothing) OrElse (elabora AndAlso ricalcola) Then
                        ' GetProperty returns Nothing when Campo names no PrintPDF property, and
                        ' SetValue then throws into the outer Catch; the string value must also be
                        ' assignable to the property's type.
                        pv = nuovoPrintPDF.GetType().GetProperty(campo.Campo)
                        pv.SetValue(nuovoPrintPDF, valore, Nothing)
                    End If
                Next


                ' ID is the row position, not the ProdDettaglio ID, so it restarts at 1 on every
                ' call, matching the delete done at the start.
                nuovoPrintPDF.ID = NumeroRiga
                nuovoPrintPDF.IDUtente = GetIdUtente()

                myDataContext.PrintPDF.InsertOnSubmit(nuovoPrintPDF)

            Next
        Catch ex As Exception
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

        Try
            ' Reached even when the building loop failed, so whatever was queued before the
            ' failure is written.
            myDataContext.SubmitChanges()
        Catch ex As Exception
            logger.Error("Errore nell'inserimento dei record PrintPDF" & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

    End Sub

    Private Function TabellaPrintPDF() As String

        Return "PrintPDF"

    End Function

    ''' <summary>
    ''' Returns 0, so every call deletes and writes rows for user id 0.
    ''' </summary>
    Private Function GetIdUtente() As Integer
        Return 0
    End Function


    ''' <summary>
    ''' Copies every public property by reflection into a new object, giving a shallow copy in which
    ''' reference values are shared with the source. Each property needs a public getter and setter,
    ''' otherwise SetValue throws and Elabora's Catch ends the loop. ID and IDUtente are copied too,
    ''' but Elabora overwrites both afterwards.
    ''' </summary>
    Private Function ClonaPrintPDF(ByVal appPrintPDF As PrintPDF) As PrintPDF

        Dim nuovoPrintPDF As New PrintPDF
        Dim objPropertyInfo As Reflection.PropertyInfo

        'Copia delle INFO PRODOTTO
        For Each objPropertyInfo In appPrintPDF.GetType().GetProperties
            objPropertyInfo.SetValue(nuovoPrintPDF, objPropertyInfo.GetValue(appPrintPDF, Nothing), Nothing)
        Next

        Return nuovoPrintPDF

    End Function


    ''' <summary>
    ''' Maps a special field code to its formatter and returns the result as a string; P021 and any
    ''' code not listed return Nothing. An exception is logged and shown together with the field
    ''' code, and Nothing is returned so that Elabora carries on with the next field.
    ''' blnElaboraSoloDettaglio is True on cloned rows and suppresses only P022 and P024.
    ''' </summary>
    Private Function ElaboraSpeciale(ByRef appProdDettaglio As ProdDettaglio, ByVal appCampo As ProprietaCampi, ByVal blnElaboraSoloDettaglio As Boolean) As String
        Try
            Dim valore As Object = Nothing
            Select Case appCampo.Campo
                'MATRICOLA
                'CodiceDataRiferimento
                Case "P008" 'Anno 2004
                    ' P008 to P014 all read R002 of the row through GetValoreProprietaRiga and
                    ' CDate; a value CDate cannot convert raises into the Catch below.
                    valore = Anno4Cifre(appProdDettaglio)
                Case "P009" 'Anno 04
                    valore = Anno2Cifre(appProdDettaglio)
                Case "P010" 'Anno 4
                    valore = AnnoUltimaCifra(appProdDettaglio)
                Case "P011" 'Anno GM
                    valore = CodiceAnno(appProdDettaglio)
                Case "P012" 'Mese
                    valore = Mese(appProdDettaglio)
                Case "P013" 'Settimana
                    valore = Settimana(appProdDettaglio)
                Case "P014" 'Giorno
                    valore = Giorno(appProdDettaglio)
                Case "P015" 'Matricola
                    valore = Matricola(appProdDettaglio)
                Case "P016" 'Barcode
                    valore = BarcodeMatricola39(appProdDettaglio)
                Case "P017" 'BarcodeMatricola
                    valore = BarcodeMatricolaEAN128Chiaro(appProdDettaglio)
                Case "P018" 'BarcodeMatricolaI2of5
                    valore = BarcodeMatricolaI2of5(appProdDettaglio)
                Case "P019" 'Codice 39 Modello con ic
                    valore = BarcodeCodice39(appProdDettaglio)
                Case "P020" 'Codice I2 of 5
                    valore = BarcodeCodiceI2of5(appProdDettaglio)
                Case "P021"
                    'SSCC
                Case "P022" 'Stabilimento
                    ' Stabilimento returns "1"; on cloned rows valore stays Nothing and the record
                    ' keeps the cloned value.
                    If Not blnElaboraSoloDettaglio Then valore = Stabilimento(appProdDettaglio)
                Case "P023" 'ID di Stampa
                    valore = IDdiStampa(appProdDettaglio)
                Case "P024" 'Timestamp di stampa
                    ' "HH" is the 24-hour clock, so 15:15 on 7 May 2013 gives "2013-05-07
                    ' 15.15.00". The time is taken once per article group and copied to the
                    ' following rows.
                    If Not blnElaboraSoloDettaglio Then valore = Format(Now, "yyyy-MM-dd HH.mm.ss")
                Case "P025" 'BarcodeMatricola
                    valore = BarcodeMatricolaEAN128(appProdDettaglio)
                Case "P067" 'pianiSx
                    valore = PianiSx(appProdDettaglio)
                Case "P088" 'ModelLabel
                    valore = ModelLabel(appProdDettaglio)
                Case "P089" 'TypeLabel
                    valore = TypeLabel(appProdDettaglio)
                Case "P090" 'MatricolaLabel
                    valore = MatricolaLabel(appProdDettaglio)
                Case "P091" 'CodiceLabel
                    valore = CodiceLabel(appProdDettaglio)
                Case "P092" 'ValoriElettrici
                    valore = ValoriElettrici(appProdDettaglio)
                Case "P093" 'Barcode P008AAMMMSSWKGGGGGG
                    valore = BarcodeMatricola3D9(appProdDettaglio)
                Case "P094" 'ModelloOpzionale
                    valore = ModelloOpzionale(appProdDettaglio)
                Case "P105" 'GasEElettrico
                    valore = GasEElettrico(appProdDettaglio)

            End Select

            Return valore

        Catch ex As Exception
            logger.Error("Errore nell'aggiornamento dati per nuova riga PrintPDF per il campo :" & appCampo.Campo & vbCrLf & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_002 & appCampo.Campo, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' List.Find passes only the item to its predicate, so the key to match comes from the shared
    ''' field testChiaveArticolo; Nothing entries give False instead of throwing.
    ''' </summary>
    Private Function findArticoloInProduzione(ByVal artApp As Articolo) As Boolean
        Return If(artApp Is Nothing, False, testChiaveArticolo = artApp.ChiaveArticolo)
    End Function

    ''' <summary>
    ''' Reads a property by name through reflection, and the Object result is converted to String on
    ''' return. A property name that does not exist on the object, or a Nothing objApp, makes this
    ''' throw.
    ''' </summary>
    Private Function getValore(ByRef objApp As Object, ByVal Campo As String) As String
        Return objApp.GetType.GetProperty(Campo).GetValue(objApp, Nothing)
    End Function

    'Ritorno il piano di sx e se è vuoto ritorno quello di dx
    Private Function PianiSx(ByRef appProdDettaglio As ProdDettaglio) As String

        Dim valore As String
        ' Trimmed first, so a value made only of spaces counts as empty and falls back to PianiDx;
        ' for example A038 "  " with A034 " 3 " gives "3".
        valore = GetValoreProprietaArticolo(appProdDettaglio, "A038").Trim

        If valore = "" Then
            valore = PianiDx(appProdDettaglio)
        End If

        Return valore
    End Function

    'Ritorno il piano di dx
    Private Function PianiDx(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A034").Trim
    End Function

    Private Function TypeArticolo(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A056")
    End Function

    Private Function CodiceArticoloCliente(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A007")
    End Function

    ''' <summary>
    ''' A006 is the code embedded in the P017 and P025 barcodes, while A007 from
    ''' CodiceArticoloCliente goes into P019.
    ''' </summary>
    Private Function CodiceArticoloClientePerBarcode(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A006")
    End Function

    Private Function CodiceArticolo(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "ChiaveArticolo")
    End Function

    Private Function IDdiStampa(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Article key followed by the row's ProdDettaglio ID padded to ten digits: key "AB12" with
        ' ID 345 gives "AB120000000345". An ID longer than ten digits is kept whole, not cut.
        Return GetValoreProprietaArticolo(appProdDettaglio, "ChiaveArticolo") & Format(appProdDettaglio.ID, "0000000000")
    End Function

    ''' <summary>
    ''' Every article lookup in the formatters goes through here. It returns "" when the article is
    ''' not in listaArticoli or the property is Nothing, so callers can compare with "" or call Trim
    ''' without checking for Nothing. A property name the article lacks still throws from getValore.
    ''' </summary>
    Private Function GetValoreProprietaArticolo(ByRef appProdDettaglio As ProdDettaglio, ByVal strProprieta As String) As String
        ' Overwrites the shared key as a side effect; inside Elabora it is the same key already
        ' set for the current row, so the grouping test is not changed.
        testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo
        Dim appArt As Articolo = listaArticoli.Find(AddressOf findArticoloInProduzione)

        If appArt Is Nothing Then
            Return ""
        Else
            Dim appValoreApp As String = getValore(appArt, strProprieta)
            If Not appValoreApp Is Nothing Then
                Return appValoreApp
            Else
                Return ""
            End If
        End If

    End Function



    Private Function CodiceLotto(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A074")
    End Function

    Private Function DescrizioneMatricola(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A072")
    End Function

    Private Function ModelloOpzionale(ByRef appProdDettaglio As ProdDettaglio) As String

        ' An article with a value in A021 gets an empty optional model; otherwise the model label
        ' is repeated here.
        If Not TargaGasMultilingua(appProdDettaglio) = "" Then
            Return ""
        Else
            Return ModelLabel(appProdDettaglio)
        End If

    End Function

    Private Function GasEElettrico(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Starts with a line break and adds one after each non-empty part, so the result is never
        ' empty. If only A045 is set, to "X", the result is CRLF & "X" & CRLF; with nothing set it
        ' is a single CRLF.
        Dim strRitorno As String = vbCrLf
        Dim temp As String
        temp = GetValoreProprietaArticolo(appProdDettaglio, "A044")
        If Not temp = "" Then strRitorno &= temp & vbCrLf
        temp = GetValoreProprietaArticolo(appProdDettaglio, "A045")
        If Not temp = "" Then strRitorno &= temp & vbCrLf
        temp = GetValoreProprietaArticolo(appProdDettaglio, "A046")
        If Not temp = "" Then strRitorno &= temp & vbCrLf
        temp = GetValoreProprietaArticolo(appProdDettaglio, "A047")
        If Not temp = "" Then strRitorno &= temp & vbCrLf

        temp = ValoriElettrici(appProdDettaglio)
        If Not temp = "" Then strRitorno &= temp & vbCrLf
        Return strRitorno
    End Function


    Private Function TargaGasMultilingua(ByRef appProdDettaglio As ProdDettaglio) As String
        Return GetValoreProprietaArticolo(appProdDettaglio, "A021")
    End Function
    ''' <summary>
    ''' Marchio always returns "C", so only AnnoFenvedor is reached from here.
    ''' </summary>
    Private Function AnnoCodificato(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim marchioStr As String = Marchio(appProdDettaglio)
        ' An empty brand string takes the same path as any brand not starting with E.
        If marchioStr.Length > 0 Then
            If marchioStr.Substring(0, 1).ToUpper = "E" Then
                Return AnnoEK(appProdDettaglio)
            Else
                Return AnnoFenvedor(appProdDettaglio)
            End If

        Else
            Return AnnoFenvedor(appProdDettaglio)
        End If
    End Function

    ''' <summary>
    ''' Uses the system clock, not the production date: March 2008 gives "R03". Any current year
    ''' outside 2003 to 2013 throws.
    ''' </summary>
    Private Function AnnoEK(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim appAnno, appMese As String
        appAnno = Now().ToString("yyyy")
        appMese = Now().ToString("MM")
        Select Case appAnno
            Case "2003"
                appAnno = "K"
            Case "2004"
                appAnno = "L"
            Case "2005"
                appAnno = "M"
            Case "2006"
                appAnno = "N"
            Case "2007"
                appAnno = "P"
            Case "2008"
                appAnno = "R"
            Case "2009"
                appAnno = "S"
            Case "2010"
                appAnno = "T"
            Case "2011"
                appAnno = "U"
            Case "2012"
                appAnno = "V"
            Case "2013"
                appAnno = "W"
            Case Else
                Throw New Exception("ERRORE: Anno non codificato")
        End Select
        Return appAnno & appMese

    End Function

    ''' <summary>
    ''' Year letter from the same table as AnnoEK plus a quarter letter from the current month:
    ''' August 2010 gives month 8, quarter "C", result "TC".
    ''' </summary>
    Private Function AnnoFenvedor(ByRef appProdDettaglio As ProdDettaglio) As String
        '(2) 1 (3) K (4) - Anno (2003 -2004)
        '(5) A (6) C (7) O (8) - Mese (2) Trimestre (4 Ottobre - Dicembre)
        '(9) 4 (10) A (11) 3 (12) A – Progressivo

        Dim appAnno As String
        Dim appTrimestre As Integer
        Dim appStoCod As String

        appAnno = Now().ToString("yyyy")

        Select Case appAnno
            Case "2003"
                appAnno = "K"
            Case "2004"
                appAnno = "L"
            Case "2005"
                appAnno = "M"
            Case "2006"
                appAnno = "N"
            Case "2007"
                appAnno = "P"
            Case "2008"
                appAnno = "R"
            Case "2009"
                appAnno = "S"
            Case "2010"
                appAnno = "T"
            Case "2011"
                appAnno = "U"
            Case "2012"
                appAnno = "V"
            Case "2013"
                appAnno = "W"
            Case Else
                Throw New Exception("ERRORE: Anno non codificato")
        End Select

        ' The two-digit month string is converted to Integer on assignment, so "08" becomes 8.
        appTrimestre = Now().ToString("MM")

        If (appTrimestre <= 3) Then
            appStoCod = "A"
        ElseIf (appTrimestre <= 6) Then
            appStoCod = "B"
        ElseIf (appTrimestre <= 9) Then
            appStoCod = "C"
        ElseIf (appTrimestre <= 12) Then
            appStoCod = "D"
        Else
            Throw New Exception("ERRORE: Mese non codificato")
        End If


        Return appAnno & appStoCod

    End Function

    Private Function Marchio(ByRef appProdDettaglio As ProdDettaglio) As String

        Return "C"

    End Function


    Private Function Stabilimento(ByRef appProdDettaglio As ProdDettaglio) As String
        Return "1"
    End Function

    Private Function Anno4Cifre(ByRef appProdDettaglio As ProdDettaglio) As String
        ' ToString("0000") pads shorter years with zeros, e.g. 987 gives "0987"; 2013 stays
        ' "2013".
        Return Anno(appProdDettaglio).ToString("0000").PadRight(4, "0")
    End Function
    Private Function Anno2Cifre(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Takes the last two characters of the padded year: 2013 gives "13" and 2005 gives "05".
        Return Right(Anno(appProdDettaglio).ToString("0000"), 2)
    End Function
    Private Function AnnoUltimaCifra(ByRef appProdDettaglio As ProdDettaglio) As String
        ' 2013 gives "3".
        Return Right(Anno(appProdDettaglio).ToString("0000"), 1)
    End Function
    Private Function CodiceAnno(ByRef appProdDettaglio As ProdDettaglio) As String
        ' The Integer difference is returned as a String: 2013 gives "21".
        Return Anno(appProdDettaglio) - 1992
    End Function

    Private Function Anno(ByRef appProdDettaglio As ProdDettaglio) As Integer
        ' Year of the R002 value of the row, read through GetValoreProprietaRiga and converted
        ' with CDate.
        Return CDate(GetValoreProprietaRiga(appProdDettaglio, "R002")).Year
    End Function

    Private Function Mese(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Month without a leading zero: May gives "5".
        Return CDate(GetValoreProprietaRiga(appProdDettaglio, "R002")).Month
    End Function

    Private Function Settimana(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Week number with Monday as first day and week 1 being the first week with at least four
        ' days in the year; 7 May 2013 gives "19".
        Return Format(DatePart(DateInterval.WeekOfYear, CDate(GetValoreProprietaRiga(appProdDettaglio, "R002")), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays), "")
    End Function


    Private Function Giorno(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Day without a leading zero: the 7th gives "7".
        Return CDate(GetValoreProprietaRiga(appProdDettaglio, "R002")).Day
    End Function

    Private Function Matricola(ByRef appProdDettaglio As ProdDettaglio) As String
        ' The serial is D004 of the detail row itself, so it differs per row and is recomputed on
        ' cloned rows through the special-field path.
        Return appProdDettaglio.D004
    End Function

    Private Function BarcodeMatricola39(ByRef appProdDettaglio As ProdDettaglio) As String
        ' The customer type is taken from article property A002, and only EVDAFEN, ELBACP,
        ' IXNORO and WELVIVIO get the serial here.
        Dim tipoCli As New EvdafenNuovaRigaProduzioneImpl.TipologiaCliente
        Select Case tipoCli.getTipoCliente(GetValoreProprietaArticolo(appProdDettaglio, "A002"))
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.EVDAFEN
                Return Matricola(appProdDettaglio)
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.ELBACP
                Return Matricola(appProdDettaglio)
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WHIRLPOOL
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXNORO
                Return Matricola(appProdDettaglio)
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WELVIVIO
                Return Matricola(appProdDettaglio)
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXRIDEX
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.FISHER
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.LANREBEX
                Return ""
            Case Else
                Return ""
        End Select
    End Function

    'BarcodeMatricolaEAN128Chiaro
    Private Function BarcodeMatricolaEAN128Chiaro(ByRef appProdDettaglio As ProdDettaglio) As String
        ' A new TipologiaCliente maps the A002 text to a TipoCliente value. Only one customer type
        ' builds a value: with serial "123" and A006 "456" it is "(21)123(94)456(93)A". Every
        ' other type, including unmatched ones, gets "".
        Dim tipoCli As New EvdafenNuovaRigaProduzioneImpl.TipologiaCliente
        Select Case tipoCli.getTipoCliente(GetValoreProprietaArticolo(appProdDettaglio, "A002"))
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.EVDAFEN
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.ELBACP
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WHIRLPOOL
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXNORO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WELVIVIO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXRIDEX
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.FISHER
                Return "(21)" & Matricola(appProdDettaglio) & "(94)" & CodiceArticoloClientePerBarcode(appProdDettaglio) & "(93)A"
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.LANREBEX
                Return ""
            Case Else
                Return ""
        End Select

    End Function

    'BarcodeMatricolaEAN128
    Private Function BarcodeMatricolaEAN128(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Same data for the same single customer type as BarcodeMatricolaEAN128Chiaro, but each
        ' bracketed number is replaced by a "#*#" marker: serial "123" and A006 "456" give
        ' "#*#21123#*#94456#*#93A".
        Dim tipoCli As New EvdafenNuovaRigaProduzioneImpl.TipologiaCliente
        Select Case tipoCli.getTipoCliente(GetValoreProprietaArticolo(appProdDettaglio, "A002"))
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.EVDAFEN
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.ELBACP
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WHIRLPOOL
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXNORO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WELVIVIO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXRIDEX
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.FISHER
                Return "#*#21" & Matricola(appProdDettaglio) & "#*#94" & CodiceArticoloClientePerBarcode(appProdDettaglio) & "#*#93A"
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.LANREBEX
                Return ""
            Case Else
                Return ""
        End Select

    End Function

    Private Function BarcodeMatricolaI2of5(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim tipoCli As New EvdafenNuovaRigaProduzioneImpl.TipologiaCliente
        ' Types not listed fall to Case Else and get "".
        Select Case tipoCli.getTipoCliente(GetValoreProprietaArticolo(appProdDettaglio, "A002"))
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.EVDAFEN
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.ELBACP
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WHIRLPOOL
                ' Only WHIRLPOOL and IXNORO get the serial for this field.
                Return Matricola(appProdDettaglio)
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXNORO
                Return Matricola(appProdDettaglio)
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WELVIVIO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXRIDEX
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.FISHER
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.LANREBEX
                Return ""
            Case Else
                Return ""
        End Select

    End Function

    Private Function BarcodeCodice39(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Only one customer type gets a value, made of the serial followed directly by the A007
        ' customer code: serial "123" and A007 "X9" give "123X9".
        Dim tipoCli As New EvdafenNuovaRigaProduzioneImpl.TipologiaCliente
        Select Case tipoCli.getTipoCliente(GetValoreProprietaArticolo(appProdDettaglio, "A002"))
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.EVDAFEN
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.ELBACP
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WHIRLPOOL
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXNORO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.WELVIVIO
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.IXRIDEX
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.FISHER
                Return ""
            Case EvdafenNuovaRigaProduzioneImpl.TipologiaCliente.TipoCliente.LANREBEX
                Return Matricola(appProdDettaglio) & CodiceArticoloCliente(appProdDettaglio)
            Case Else
                Return ""
        End Select
    End Function

End Class
