' Fills the PrintPDF table for a production run, one row per production detail, with a second row
' for details that ask for a sheet. Elabora walks the details in order, fills each row's
' properties by reflection from the field list CampiDaValorizzare, and queues the rows on
' myDataContext; a single SubmitChanges after the loop writes them all. A field's value comes
' either from getValore on the article, the production row or the detail, chosen by the field's
' source table, or from ElaboraSpeciale, which maps special field codes to the helper functions
' below. When consecutive details share an article key, the row is cloned from the previous one
' and only detail-level values are read again. Most helpers choose a text or an image path from
' the first letter of article property A020, from A006 and from the type returned by
' BoxLabel_Tipo_ACC.
Imports stickerManager.Utility
Imports stickerManager.Manager
Imports System.Reflection
Imports log4net
Imports System.Transactions
Imports Janus.Windows.GridEX
Imports stickerManager.FattibilitaDataContext
Imports System.Windows.Forms


Partial Public Class VelvoroBaseUtil
    Implements IBaseUtil


    ''' <summary>
    ''' Only consecutive details are grouped: a detail reuses the previous row only if the detail
    ''' just before it had the same article key, so an article that comes back after a different one
    ''' is read again in full.
    ''' </summary>
    Private Sub Elabora(ByRef lstProduzione As System.Collections.Generic.IEnumerable(Of ProdDettaglio), ByVal NumeroImportazione As Integer) Implements IBaseUtil.Elabora
        ' appPrintPDF is the row being built, and each finished row is cloned from it;
        ' appPrintPDFDupmlicated holds the extra sheet row.
        Dim appPrintPDF As New PrintPDF
        Dim appPrintPDFDupmlicated As New PrintPDF
        ' strCampo keeps the key and field of the last field worked on, so that the error log in
        ' the first Catch can name it; it reads "---" until the first field is reached.
        Dim strCampo As String = "---"
        Dim strArticolo As String = "---"

        Dim strDistinta As String = ""
        ' strFoglio is later used as the name of the PrintPDF property that marks a sheet row, so
        ' it must hold the exact name of a property of PrintPDF.
        Dim strFoglio As String = ""

        ' True while the current detail has the same article key as the one before it;
        ' article-level and row-level reads are then skipped, and those values stay as cloned.
        Dim blnElaboraSoloDettaglio As Boolean


        ' The name of the sheet property is looked up as a translation for the module label in the
        ' base language, so the property it names depends on that setup.
        PDFdataContext.getCampoTraduzione("PrintPDF", Manager.CFGManager.lblModulo, Manager.CFGManager.LinguaBase, strFoglio)
        PDFdataContext.getCampoTraduzione("ProdRiga", "Distinta", Manager.CFGManager.LinguaBase, strDistinta)
        ' Building the rows and submitting them sit in separate Try blocks. A failure while
        ' building ends the loop, but rows already passed to InsertOnSubmit are still submitted by
        ' the second block.
        Try
            ' Old rows are cleared for the id from GetIdUtente before inserting. That function
            ' returns 0 on every call, so every run clears and writes under the same id.
            myDataContext.cancellaPrintPDF(GetIdUtente)
            ' numRiga counts rows, not details, and becomes each row's ID. Example: detail A with
            ' D003 = "1" and then detail B give A the ID 1, its sheet copy the ID 2 and B the ID
            ' 3.
            Dim numRiga As Integer = 0

            For Each appProdDettaglio In lstProduzione
                numRiga += 1
                ' On the first detail numRiga is 1, so the Else branch always runs and a key left
                ' in testChiaveArticolo by an earlier call is never matched.
                If numRiga > 1 AndAlso testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo Then
                    ' The clone is a new object, so the row already queued with InsertOnSubmit is
                    ' not changed by the values written below. ID and IDUtente are copied too but
                    ' are set again after the field loop.
                    appPrintPDF = ClonaPrintPDF(appPrintPDF)
                    blnElaboraSoloDettaglio = True
                Else 'l'articolo è cambiato
                    ' A new row starts from default property values, so every article, row and
                    ' detail field below is filled from scratch.
                    appPrintPDF = New PrintPDF
                    blnElaboraSoloDettaglio = False

                    testChiaveArticolo = appProdDettaglio.ProdRiga.ChiaveArticolo
                End If

                ' Each entry in CampiDaValorizzare names a target PrintPDF property (Campo), a
                ' source table (TabellaOrigine) and a source property (CampoOrigine).
                For Each appCampo In CampiDaValorizzare
                    Dim valoreLetto As String = Nothing
                    ' A missing Campo is written as the text NOTHING here so that the log text can
                    ' still be built.
                    If appCampo.Campo Is Nothing Then
                        strCampo = testChiaveArticolo & "/" & "NOTHING"
                    Else
                        strCampo = testChiaveArticolo & "/" & appCampo.Campo.ToString
                    End If
                    ' Special fields skip the table switch. ElaboraSpeciale applies the
                    ' same-article rule itself, code by code.
                    If appCampo.isSpeciale() Then
                        valoreLetto = ElaboraSpeciale(appProdDettaglio, appCampo, blnElaboraSoloDettaglio)
                    Else
                        'per prima cosa leggo!
                        Select Case appCampo.TabellaOrigine
                            Case "Articolo"

                                If Not blnElaboraSoloDettaglio Then   'ho cambiato articolo
                                    ' The article is taken from listaArticoli through the
                                    ' findArticoloInProduzione predicate, not from the detail
                                    ' itself.
                                    valoreLetto = getValore(listaArticoli.Find(AddressOf findArticoloInProduzione), appCampo.CampoOrigine)
                                End If
                            Case "ProdRiga"

                                If Not blnElaboraSoloDettaglio Then   'ho cambiato articolo
                                    valoreLetto = getValore(appProdDettaglio.ProdRiga, appCampo.CampoOrigine)
                                End If

                            Case "ProdDettaglio"
                                ' Detail fields are read for every detail, whether the row is new
                                ' or cloned.
                                valoreLetto = getValore(appProdDettaglio, appCampo.CampoOrigine)


                            ' An unknown source table throws, and the Catch below ends the whole
                            ' loop, not just this field.
                            Case Else
                                Throw New Exception("Tabella " & appCampo.TabellaOrigine & " non gestita in PrintPDF")
                        End Select

                    End If
                    ' A Nothing value leaves the property as it is, which is the cloned value or
                    ' the default. An empty string does overwrite it. This is how skipped fields
                    ' keep the previous item's data. ProdDettaglio fields are read for every item,
                    ' so a clone takes them even when Nothing.
                    If Not valoreLetto Is Nothing OrElse (blnElaboraSoloDettaglio AndAlso appCampo.TabellaOrigine = "ProdDettaglio") Then
                        Dim appProp As Reflection.PropertyInfo
                        ' The property is found by name, so Campo must match a PrintPDF property
                        ' name exactly. Because a String is passed to SetValue, the property must
                        ' accept a String.
                        appProp = appPrintPDF.GetType.GetProperty(appCampo.Campo)
                        appProp.SetValue(appPrintPDF, valoreLetto, Nothing)


                    End If
                Next 'chiudo il ciclo di inserimento delle proprietà

                ' ID and IDUtente are set after the fields so that the values copied by a clone
                ' are replaced.
                appPrintPDF.ID = numRiga
                appPrintPDF.IDUtente = GetIdUtente()
                ' InsertOnSubmit only queues the row; nothing reaches the database until
                ' SubmitChanges runs after the loop.
                myDataContext.PrintPDF.InsertOnSubmit(appPrintPDF)
                'ora bisogna verificare se inserire anche una riga del foglio
                If appProdDettaglio.D003 = "1" Then 'se deve essere prodotto il foglio
                    ' The sheet row takes the next number, so it sits right after its source row,
                    ' and the next detail continues from there.
                    numRiga += 1
                    ' The copy is taken after ID and IDUtente are set, so it matches the row just
                    ' queued except for the sheet property and its own ID.
                    appPrintPDFDupmlicated = ClonaPrintPDF(appPrintPDF)
                    appPrintPDFDupmlicated.GetType.GetProperty(strFoglio).SetValue(appPrintPDFDupmlicated, "A0", Nothing)
                    'prellevo l'utlimo progressivo
                    appPrintPDFDupmlicated.ID = numRiga
                    myDataContext.PrintPDF.InsertOnSubmit(appPrintPDFDupmlicated)
                    'inSerisco la riga relativa al foglio

                End If

            Next

        Catch ex As Exception
            ' If the failure happens outside the field loop, strCampo still names the last field
            ' of the current detail, not the step that failed.
            logger.Error("Errore nella creazione dei record per mappare PrintPDF" & vbNewLine & "Campo: " & strCampo & vbNewLine & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

        Try
            ' All rows queued in the loop are written here in one call. A failure is logged and
            ' shown to the user but not rethrown to the caller.
            myDataContext.SubmitChanges()
        Catch ex As Exception
            logger.Error("Errore nell'inserimento dei record PrintPDF" & vbNewLine & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try

    End Sub

    Private Function TabellaPrintPDF() As String

        ' Gives the fixed name of the target table.
        Return "PrintPDF"

    End Function
    Private Function GetIdUtente() As Integer
        ' Returns 0 on every call, so the delete and all inserted rows use user id 0.
        Return 0

    End Function

    ''' <summary>
    ''' Builds a new PrintPDF and copies the public properties returned by GetProperties one by one
    ''' with reflection, so a property added to PrintPDF is copied without any change here. Values
    ''' are copied, not deep-cloned, so the new row is a separate object that holds the same values.
    ''' </summary>
    Private Function ClonaPrintPDF(ByVal appPrintPDF As PrintPDF) As PrintPDF
        Dim retPrintPDF As New PrintPDF
        Dim appProp As System.Reflection.PropertyInfo

        For Each appProp In appPrintPDF.GetType.GetProperties
            appProp.SetValue(retPrintPDF, appProp.GetValue(appPrintPDF, Nothing), Nothing)
        Next
        Return retPrintPDF
    End Function

#Region "Funzione Specifiche"

    ''' <summary>
    ''' Most codes return Nothing for a detail that shares the previous detail's article, and the
    ''' caller then leaves the cloned value in place. Codes P008, P027, P050, P051, P076, P077 and
    ''' P078 are worked out for every detail, and any code not listed returns Nothing.
    ''' </summary>
    Private Function ElaboraSpeciale(ByRef appProdDettaglio As ProdDettaglio, ByVal appCampo As ProprietaCampi, ByVal blnElaboraSoloDettaglio As Boolean) As String
        Try

            ' valoreRitorno stays Nothing for a skipped or unknown code, and CStr of Nothing gives
            ' Nothing, so the caller's Nothing check still sees it.
            Dim valoreRitorno As Object = Nothing
            Select Case appCampo.Campo
                Case "P001"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = IconaBurner(appProdDettaglio)
                    End If
                Case "P002"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = IconaBurner1(appProdDettaglio)
                    End If
                Case "P003"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = MadeINCE(appProdDettaglio)
                    End If
                Case "P005"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = IconaBurner2(appProdDettaglio)
                    End If
                Case "P006"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = IconaBurner3(appProdDettaglio)
                    End If
                Case "P007"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = TypeArticolo(appProdDettaglio)
                    End If
                Case "P008"
                    valoreRitorno = CodiceECertificazioneCE(appProdDettaglio)
                Case "P009"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo2Sx(appProdDettaglio)
                    End If
                Case "P010"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo3Sx(appProdDettaglio)
                    End If
                Case "P011"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo15Sx(appProdDettaglio)
                    End If
                Case "P012"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Memo2DX(appProdDettaglio)
                    End If
                Case "P013"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo2Dx(appProdDettaglio)
                    End If
                Case "P014"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo3Dx(appProdDettaglio)
                    End If
                Case "P015"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo15Dx(appProdDettaglio)
                    End If
                Case "P021"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Stabilimento(appProdDettaglio)
                    End If
                Case "P027"
                    valoreRitorno = ArticoloMatricola_Box(appProdDettaglio)
                Case "P029"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Consumo(appProdDettaglio)
                    End If

                Case "P030"
                    If Not blnElaboraSoloDettaglio Then
                        ' Fixed texts that do not depend on the detail.
                        valoreRitorno = "SITE-A"
                    End If

                Case "P031"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = "Made In EU"
                    End If
                Case "P034"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = NumeroOrdine(appProdDettaglio)
                    End If
                Case "P035"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = CB_Nero(appProdDettaglio)
                    End If
                Case "P036"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = CB_Bianco(appProdDettaglio)
                    End If
                Case "P037"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = TipoAlimentazione(appProdDettaglio)
                    End If
                Case "P038"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = GiallinoMemo1(appProdDettaglio)
                    End If
                Case "P039"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = GiallinoMemo2(appProdDettaglio)
                    End If
                Case "P040"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = TabellaGas(appProdDettaglio)
                    End If
                Case "P041"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = LogoGrandeFenvedor(appProdDettaglio)
                    End If
                Case "P042"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = LogoGrandeVelvoroNoOil(appProdDettaglio)
                    End If
                Case "P043"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = LogoGrandeVelvoroOil(appProdDettaglio)
                    End If
                Case "P044"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = TraduzioniMultilingua(appProdDettaglio)
                    End If
                Case "P045"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = BoxLabel_CE(appProdDettaglio)
                    End If
                Case "P046"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo4Sx(appProdDettaglio)
                    End If
                Case "P047"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = BoxMemo1(appProdDettaglio)
                    End If
                Case "P048"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = BoxMemo2(appProdDettaglio)
                    End If
                Case "P049"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = BOX_Text5(appProdDettaglio)
                    End If
                Case "P050"
                    valoreRitorno = Barcode39ArticoloMatricola(appProdDettaglio) ' in BoxTest.vb
                Case "P051"
                    valoreRitorno = Barcode39ArticoloMatricolaChiaro(appProdDettaglio) 'In BoxTEst.vb
                Case "P053"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Divers10_Text1(appProdDettaglio) 'File VanneTest
                    End If
                Case "P054"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Vanne01_Text1(appProdDettaglio) 'File VanneTest
                    End If
                Case "P055"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Vanne01_Memo2(appProdDettaglio) 'File VanneTest
                    End If
                Case "P056"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Vanne01_Text2(appProdDettaglio) 'File VanneTest
                    End If
                Case "P057"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Vanne01_Article(appProdDettaglio) 'File VanneTest
                    End If
                Case "P058"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Vanne01_Text18(appProdDettaglio) 'File VanneTest
                    End If
                Case "P059"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Vanne01_Text19(appProdDettaglio) 'File VanneTest
                    End If
                Case "P060"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Memo1PerLabel3_150X30(appProdDettaglio) ' NewLabel.vb
                    End If
                Case "P061"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Immagine1PerLabel3_150X30(appProdDettaglio) ' In NewLabel.vb
                    End If
                Case "P062"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Memo2PerLabel5_100X30(appProdDettaglio) ' NewLabel.vb
                    End If
                Case "P068"
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = ImmagineBruciatore(appProdDettaglio) ' relatif a la Plaque signaletique File: BoxTest.vb
                    End If
                Case "P069" ' Tesate 4 L6
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo4Sx_L6(appProdDettaglio) ' In fileL6EtikettText.vb
                    End If
                Case "P070" ' Article L6
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Articolo_L6(appProdDettaglio) ' In fileL6EtikettText.vb
                    End If
                Case "P071" ' XX L6
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = XX_L6(appProdDettaglio) ' In fileL6EtikettText.vb
                    End If
                Case "P072" ' Text1 L6
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo1_L6(appProdDettaglio) ' In fileL6EtikettText.vb
                    End If
                Case "P073" ' Text2 L6
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo2_L6(appProdDettaglio) ' In fileL6EtikettText.vb
                    End If
                Case "P074" ' Text3 L6
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo3_L6(appProdDettaglio) ' In fileL6EtikettText.vb
                    End If
                Case "P075" ' Text4 L6
                    If Not blnElaboraSoloDettaglio Then
                        valoreRitorno = Testo4_L6(appProdDettaglio) ' In fileL6EtikettText.vb
                    End If

                Case "P076" ' OF L6
                    valoreRitorno = OF_L6(appProdDettaglio) ' scelto perchè appartiene anche al NumeroDiSerie

                Case "P077" ' Memo2 L6
                    valoreRitorno = Memo2_L6(appProdDettaglio) ' In fileL6EtikettText.vb

                Case "P078" ' Memo2 GT 
                    valoreRitorno = BOX_Memo2_GT(appProdDettaglio) ' In fileBoxText.vb


            End Select
            Return CStr(valoreRitorno)
        Catch ex As Exception
            logger.Error("Errore nell'aggiornamento dati per nuova riga PrintPDF per il campo :" & appCampo.Campo & vbNewLine & ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.SytavioBaseUtil_002 & appCampo.Campo, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return Nothing
        End Try
    End Function


    Private Function Box_Text6(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Article property A020. The helpers below mostly test its first letter.
        Return GetValoreProprietaArticolo(appProdDettaglio, "A020")
    End Function
    Private Function Box_Logo1(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Article property A006, used as a logo image name by the logo helpers.
        Return GetValoreProprietaArticolo(appProdDettaglio, "A006")
    End Function
    Private Function NumeroOrdine(ByRef appProdDettaglio As ProdDettaglio) As String
        ' Reads row-level property R002, not an article property.
        Return GetValoreProprietaRiga(appProdDettaglio, "R002")
    End Function

    ''' <summary>
    ''' PadRight(3) makes sure Substring(0, 1) has a character to take, so an empty A020 gives a
    ''' space and falls into Case Else. Example: A020 starting with "h" gives an empty string; A020
    ''' "G.." with type "CH" gives "CH" only if Testo3BOX is not empty.
    ''' </summary>
    Private Function CB_Nero(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim retValue As String
        Dim CB As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        ' Mirror of CB_Bianco. This one fills only items whose A020 does not start with H, and
        ' CB_Bianco fills only those that do, so at most one of the two is non-empty for any item.
        Select Case Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1).ToUpper
            Case "H"
                retValue = "" ' Per le Caldaie il codice barre è su immagine particolare
            Case Else
                Select Case CB
                    Case "CH", "GT"
                        If Testo3BOX(appProdDettaglio) <> "" Then
                            retValue = CB
                        Else
                            retValue = ""
                        End If
                    Case Else
                        retValue = CB
                End Select
        End Select
        Return retValue
    End Function

    ''' <summary>
    ''' Same rules for CH and GT as CB_Nero, but applied only when A020 starts with H, after
    ''' ToUpper.
    ''' </summary>
    Private Function CB_Bianco(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim retValue As String
        Dim CB As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1).ToUpper
            Case "H"
                Select Case CB
                    Case "CH", "GT"
                        If Testo3BOX(appProdDettaglio) <> "" Then
                            retValue = CB
                        Else
                            retValue = ""
                        End If
                    Case Else
                        retValue = CB
                End Select
            Case Else
                retValue = ""
        End Select
        Return retValue
    End Function

    ''' <summary>
    ''' Chooses B.BMP, H.BMP or G.BMP in the image folder by the first letter of A020 after ToUpper,
    ''' so "g.." gives G.BMP; any other letter gives an empty string.
    ''' </summary>
    Private Function TipoAlimentazione(ByRef appProdDettaglio As ProdDettaglio) As String
        Select Case Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1).ToUpper
            Case "B"
                Return System.IO.Path.Combine(CFGManager.PathFileImmagine, "B.BMP")
            Case "H"
                Return System.IO.Path.Combine(CFGManager.PathFileImmagine, "H.BMP")
            Case "G"
                Return System.IO.Path.Combine(CFGManager.PathFileImmagine, "G.BMP")
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the image path only for A020 starting with G or B and a non-empty A041. The test has
    ''' no ToUpper, so a lowercase letter does not match here, unlike in CB_Nero.
    ''' </summary>
    Private Function GiallinoMemo1(ByRef appProdDettaglio As ProdDettaglio) As String
        If (Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "G" Or Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "B") And GetValoreProprietaArticolo(appProdDettaglio, "A041") <> "" Then
            Return System.IO.Path.Combine(CFGManager.PathFileImmagine, "Giallino.BMP")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' CH and GT types always get an empty string; for the others the A041 text is shown for G or B
    ''' items, which matches the items for which GiallinoMemo1 returns its image.
    ''' </summary>
    Private Function BoxMemo1(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim CB As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case CB
            Case "CH", "GT"
                Return ""
            Case Else
                If Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "G" Or Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "B" Then
                    Return GetValoreProprietaArticolo(appProdDettaglio, "A041")
                Else
                    Return ""
                End If
        End Select
    End Function

    ''' <summary>
    ''' Same image as GiallinoMemo1 but without the A041 test, so every G or B item gets it.
    ''' </summary>
    Private Function GiallinoMemo2(ByRef appProdDettaglio As ProdDettaglio) As String
        If Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "G" Or Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "B" Then
            Return System.IO.Path.Combine(CFGManager.PathFileImmagine, "Giallino.BMP")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Only the GT type gets the A042 text here, while BoxMemo2 returns an empty string for GT.
    ''' </summary>
    Private Function BOX_Memo2_GT(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim CB As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case CB
            Case "GT"
                Return GetValoreProprietaArticolo(appProdDettaglio, "A042")
            Case Else
                Return ""
        End Select
    End Function


    ''' <summary>
    ''' For types other than CH and GT and for G or B items, returns A042, or the fixed multi-line
    ''' text below when A042 is empty.
    ''' </summary>
    Private Function BoxMemo2(ByRef appProdDettaglio As ProdDettaglio) As String
        Dim cdx As String
        Dim CB As String = BoxLabel_Tipo_ACC(appProdDettaglio)
        Select Case CB
            Case "CH", "GT"
                Return ""
            Case Else
                If Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "G" Or Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "B" Then
                    cdx = GetValoreProprietaArticolo(appProdDettaglio, "A042")
                    ' Only an empty A042 falls back to the fixed text. Any non-empty value is
                    ' returned as it is.
                    If cdx.Length = 0 Then
                        cdx = "BE                20/25-100;37-5         I2E(R)B;I3P" & vbNewLine & _
                              "IS,NO,CY,MT       30                     I3P" & vbNewLine & _
                              "AT,CH,CZ,EE,ES    20-50-100;30-37-50-148 II2H3P" & vbNewLine & _
                              "GB,GR,HR,IE,IT    20-50-100;30-37-50-148 II2H3P" & vbNewLine & _
                              "LT,LV,PT,RO,SI,SK 20-50-100;30-37-50-148 II2H3P" & vbNewLine & _
                              "DE                20-50-100;30-50        II2ELL3P" & vbNewLine & _
                              "HU                20                     I2H" & vbNewLine & _
                              "DK,SE,FI          20-300                 I2H" & vbNewLine & _
                              "FR                20/25-300;37-148       II2Er3P" & vbNewLine & _
                              "LU                20-50;30-50            II2E3P" & vbNewLine & _
                              "NL                25;30-50               II2L3P" & vbNewLine & _
                              "PL                20                     I2E " & vbNewLine & _
                              "TR                20;30                  II2H3P"
                    End If
                    Return cdx
                Else
                    Return ""
                End If
        End Select
    End Function

    ''' <summary>
    ''' Gives GASTABLE.BMP exactly when A042 is empty for a G or B item, which is also when BoxMemo2
    ''' falls back to its fixed text for types other than CH and GT.
    ''' </summary>
    Private Function TabellaGas(ByRef appProdDettaglio As ProdDettaglio) As String
        If (Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "G" Or Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "B") And GetValoreProprietaArticolo(appProdDettaglio, "A042") = "" Then
            Return System.IO.Path.Combine(CFGManager.PathFileImmagine, "GASTABLE.BMP")
        Else
            Return ""
        End If
    End Function


    ''' <summary>
    ''' The full A006 value becomes the file name, so A006 "C12" gives C12.BMP in the image folder;
    ''' only values starting with C qualify.
    ''' </summary>
    Private Function LogoGrandeFenvedor(ByRef appProdDettaglio As ProdDettaglio) As String
        If Box_Logo1(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "C" Then
            Return System.IO.Path.Combine(CFGManager.PathFileImmagine, Box_Logo1(appProdDettaglio) & ".BMP")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' This helper and the next one split A006 values starting with E by the A020 letter: items
    ''' that do not start with H get the path here, H items get it from the next one, so at most one
    ''' of the two is non-empty.
    ''' </summary>
    Private Function LogoGrandeVelvoroNoOil(ByRef appProdDettaglio As ProdDettaglio) As String
        If Not (Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "H") And Box_Logo1(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "E" Then
            Return System.IO.Path.Combine(CFGManager.PathFileImmagine, Box_Logo1(appProdDettaglio) & ".BMP")
        Else
            Return ""
        End If
    End Function

    Private Function LogoGrandeVelvoroOil(ByRef appProdDettaglio As ProdDettaglio) As String
        If Box_Text6(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "H" And Box_Logo1(appProdDettaglio).PadRight(3, Chr(32)).Substring(0, 1) = "E" Then
            Return System.IO.Path.Combine(CFGManager.PathFileImmagine, Box_Logo1(appProdDettaglio) & ".BMP")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' The A013 value is used as an image file name, so A013 "X1" gives X1.BMP in the image folder;
    ''' an empty A013 gives no image.
    ''' </summary>
    Private Function TraduzioniMultilingua(ByRef appProdDettaglio As ProdDettaglio) As String
        If GetValoreProprietaArticolo(appProdDettaglio, "A013") <> "" Then
            Return System.IO.Path.Combine(CFGManager.PathFileImmagine, GetValoreProprietaArticolo(appProdDettaglio, "A013") & ".BMP")
        Else
            Return ""
        End If
    End Function


#End Region


End Class
