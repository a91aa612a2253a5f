' Shows every field category in an editable grid with one column per available language, and
' writes the edited rows back to the database. On load, ImpostaGriglia builds the columns: first
' each string property of CategoriaCampo in reflection order, then each language where Disponibile
' is true, ordered by Priorita. CaricaRigaGriglia then fills one row per category, keeping to that
' same column order. On save, each grid row gets its own transaction, which updates or creates the
' category and replaces all of its translations. A single data context is used for loading and for
' saving.
Imports System.Reflection

Imports stickerManager.Manager
Imports stickerManager.MSGBOX.frmMsgBox

Imports Janus.Windows.GridEX
Imports System.Transactions

Public Class frmGestioneLingua
    Private Shared ReadOnly logger As log4net.ILog = log4net.LogManager.GetLogger("GestioneLingua")

    Private Sub UiButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        'Chiudo la finestra
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shared by loading and saving, so the entities it tracks stay attached between the two.
    ''' </summary>
    Dim myDataContext As New stickerDBDataContext
    Private Sub CaricaGriglia()
        ImpostaGriglia()
        ' One grid row is added for each CategoriaCampo record. The columns must already exist
        ' before rows are added.
        For Each appCampi As CategoriaCampo In (From appCampo As CategoriaCampo In myDataContext.CategoriaCampo)
            CaricaRigaGriglia(appCampi)
        Next
        ' Runs after all columns have been created, so every column is there for naming under the
        ' "Traduzioni" key.
        GridUtils.caricaNomiColonna(Me.grdTraduzioni, "Traduzioni")
    End Sub
    Private Sub ImpostaGriglia()
        Try
            Dim appCampi As New CategoriaCampo
            Dim appColonna As Janus.Windows.GridEX.GridEXColumn
            Dim appLingue = From appLingua In myDataContext.LingueDisponibili Where appLingua.Disponibile = True Order By appLingua.Priorita
            Dim appVuoto As String = ""
            Dim appContatore As Integer = 0
            For Each appInfoPrt As System.Reflection.PropertyInfo In appCampi.GetType.GetProperties
                ' Only String properties become columns. Properties of other types, such as the
                ' TraduzioneCampo collection, are skipped both here and in CaricaRigaGriglia.
                If appInfoPrt.PropertyType Is appVuoto.GetType Then
                    'Imposto le colonne dei campi testo
                    appColonna = Me.grdTraduzioni.RootTable.Columns.Add(appInfoPrt.Name, ColumnType.Text)
                    ' Any string property whose name contains "Categoria" becomes a drop-down. Its
                    ' choices are the TestiDesVar rows whose Chiave equals the property name, in
                    ' the base language, ordered by Sequenza.
                    If appInfoPrt.Name.IndexOf("Categoria") <> -1 Then
                        appColonna.EditType = EditType.DropDownList
                        appColonna.HasValueList = True
                        Dim appValoriCategoria As New Janus.Windows.GridEX.GridEXValueListItemCollection
                        For Each appDesVar As TestiDesVar In From appTesto In myDataContext.TestiDesVar Where (appTesto.Chiave = appInfoPrt.Name And appTesto.Lingua = CFGManager.LinguaBase) Order By appTesto.Sequenza
                            appValoriCategoria.Add(appDesVar.Codice, appDesVar.Descrizione)
                        Next
                        appColonna.ValueList.PopulateValueList(appValoriCategoria, "Value", "Text")
                        ' The cell keeps the Codice while the grid shows the matching Descrizione.
                        appColonna.ValueList.ReplaceValues = True
                    End If
                    appContatore = appContatore + 1
                End If
            Next

            For Each appLingua As LingueDisponibili In appLingue
                ' The column key is the language code, and cmdSalva_Click reads the cell back by
                ' that code. The caption shows the language name.
                appColonna = Me.grdTraduzioni.RootTable.Columns.Add(appLingua.Lingua, ColumnType.Text)
                appColonna.Caption = appLingua.NomeLingua
            Next
            Me.grdTraduzioni.BoundMode = Janus.Windows.GridEX.BoundMode.Unbound
        Catch ex As Exception
            MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneLingua_001, CType(16, tipoFinestra), defaultposition.Si)
            logger.Error("Errore nell'impostare la griglia" & vbCrLf & ex.Message)
        End Try
    End Sub
    Private Sub CaricaRigaGriglia(ByVal appRiga As CategoriaCampo)
        Try
            If Not appRiga Is Nothing Then
                Dim appVuoto As String = ""
                'Carico le lingue che si posso inserire
                Dim appLingue = From appLingua In myDataContext.LingueDisponibili Where appLingua.Disponibile = True Order By appLingua.Priorita
                Dim appConteggio = appLingue.Count
                ' The array starts with one slot per property plus one, then is cut down to the
                ' real size below.
                Dim appDatiRiga(appRiga.GetType.GetProperties.Count) As String
                Dim appContatore As Integer = 0
                'carico i valori dei campi testo della griglia
                For Each prtInfo As PropertyInfo In appRiga.GetType.GetProperties
                    If prtInfo.PropertyType Is appVuoto.GetType Then
                        appDatiRiga(appContatore) = appRiga.GetType.GetProperty(prtInfo.Name).GetValue(appRiga, Nothing)
                        appContatore = appContatore + 1
                    End If
                Next
                ' With 6 string properties and 3 available languages, the array is resized to
                ' upper bound 6 - 1 + 3 = 8, which gives 9 values. That matches the 9 grid
                ' columns.
                ReDim Preserve appDatiRiga(appContatore - 1 + appConteggio)
                For Each appLingua In appLingue
                    ' Takes the category's translation for this language, table and field.
                    Dim appTraduzioneLingua = (From appTraduzione As TraduzioneCampo In appRiga.TraduzioneCampo Where (appTraduzione.Lingua = appLingua.Lingua And appTraduzione.Tabella = appRiga.Tabella And appTraduzione.Campo = appRiga.CampoInterno)).FirstOrDefault
                    If appTraduzioneLingua Is Nothing Then
                        ' A language with no translation still fills its slot with an empty
                        ' string, so later values stay under the right column.
                        appDatiRiga(appContatore) = ""
                    Else
                        appDatiRiga(appContatore) = appTraduzioneLingua.Traduzione
                    End If
                    appContatore = appContatore + 1
                Next
                grdTraduzioni.AddItem(appDatiRiga)
            End If
        Catch ex As Exception
            MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneLingua_002, tipoFinestra.Ok, defaultposition.Si)
            logger.Error("Errore nel caricamento dati delle traduzioni" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub frmGestioneLingua_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Registers the form with the application's style before the grid is built.
        frmMain.StileApplicazione.AddControl(Me, True)

        CaricaGriglia()
    End Sub

    Private Sub cmdSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSalva.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            For Each appRigaTraduzioni As GridEXRow In Me.grdTraduzioni.GetRows
                ' Each row commits on its own. If an exception occurs, the current row's scope is
                ' never completed and its changes are rolled back. Rows already saved stay saved,
                ' and the remaining rows are not processed.
                Using scope As TransactionScope = New TransactionScope
                    ' Categories are matched by Tabella plus CampoInterno.
                    Dim appCategoria = (From appCampo In myDataContext.CategoriaCampo Where (appCampo.Tabella = CStr(appRigaTraduzioni.Cells("Tabella").Value) And appCampo.CampoInterno = CStr(appRigaTraduzioni.Cells("CampoInterno").Value))).FirstOrDefault
                    ' When a row has no matching category, a new one is created with Punteggio set
                    ' to 0.
                    If appCategoria Is Nothing Then
                        appCategoria = New CategoriaCampo
                        appCategoria.Tabella = appRigaTraduzioni.Cells("Tabella").Value
                        appCategoria.CampoInterno = appRigaTraduzioni.Cells("CampoInterno").Value
                        appCategoria.Punteggio = 0
                        myDataContext.CategoriaCampo.InsertOnSubmit(appCategoria)
                    End If
                    appCategoria.Categoria_1 = appRigaTraduzioni.Cells("Categoria_1").Value
                    appCategoria.Categoria_2 = appRigaTraduzioni.Cells("Categoria_2").Value
                    appCategoria.Categoria_3 = appRigaTraduzioni.Cells("Categoria_3").Value
                    appCategoria.Note = appRigaTraduzioni.Cells("Note").Value
                    ' Submitted before the translation delete, so a new category is inserted
                    ' before anything that depends on it.
                    myDataContext.SubmitChanges()


                    ' Deletes every existing translation for this table and field first. The loop
                    ' below then inserts a fresh one for each available language, so no duplicates
                    ' build up.
                    myDataContext.TraduzioneCampo.DeleteAllOnSubmit(From appLingua In myDataContext.TraduzioneCampo Where (appLingua.Tabella = CStr(appRigaTraduzioni.Cells("Tabella").Value) And appLingua.Campo = CStr(appRigaTraduzioni.Cells("CampoInterno").Value)))
                    myDataContext.SubmitChanges()
                    'faccio ciclare le lingue e per ognuna inserisco la traduzione
                    Dim appTraduzioniCampo As TraduzioneCampo
                    For Each appLingua As LingueDisponibili In From appLinguaDisp In myDataContext.LingueDisponibili Where appLinguaDisp.Disponibile = True Order By appLinguaDisp.Priorita
                        'Inserisco la descrizione della lingua
                        appTraduzioniCampo = New TraduzioneCampo
                        appTraduzioniCampo.Tabella = appRigaTraduzioni.Cells("Tabella").Value
                        appTraduzioniCampo.Campo = appRigaTraduzioni.Cells("CampoInterno").Value
                        appTraduzioniCampo.Lingua = appLingua.Lingua
                        ' Reads the cell from the column named by the language code. That column
                        ' only exists if the language was available when the grid was built.
                        appTraduzioniCampo.Traduzione = appRigaTraduzioni.Cells(appLingua.Lingua).Value
                        myDataContext.TraduzioneCampo.InsertOnSubmit(appTraduzioniCampo)
                        myDataContext.SubmitChanges()
                    Next

                    ' Marks the row's transaction to commit when the Using block ends.
                    scope.Complete()
                End Using
            Next
            Cursor.Current = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset before the message box, so it does not stay as a wait cursor.
            Cursor.Current = Cursors.Default
            MostraMessaggio(My.Resources.LocalizedStrings.frmGestioneLingua_003, tipoFinestra.Ok, defaultposition.Si)
            logger.Error("Errore nel Salvataggio dei record di traduzione" & vbCrLf & ex.Message)
        End Try
    End Sub
End Class
