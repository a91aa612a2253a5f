' The form lets the user drill down through three grids (productions, the rows of a production,
' and the detail records of a row), each on a panel of uiMain. Only the selected panel is enabled.
' Changing panel reloads the target grid from the shared LINQ to SQL context, filtered by the
' current record of the grid above it. The print and export buttons first run a configurable
' IBaseUtil processor on a scope chosen from the active panel. They then create a configurable
' IPrintAction to produce the output and, if chkEsportaDati is checked, call its summary export
' with the same scope. Edits in the rows and detail grids are saved through the same context.
Imports Janus.Windows.GridEX
Imports log4net

Partial Public Class frmStampaProduzione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single context behind every grid query and every SubmitChanges. Entities shown in the grids
    ''' are tracked by it, so edits made in a grid are what the RecordUpdated handlers save.
    ''' </summary>
    Private myDataContext As New stickerDBDataContext
    ''' <summary>
    ''' When False, the panel-change reload of the detail grid by row ID is skipped.
    ''' RicaricaDettaglio(List) clears it while it loads one detail and switches to panel 2, then
    ''' restores it in Finally.
    ''' </summary>
    Private blnCaricaDettaglioAutomatico As Boolean = True

    ''' <summary>
    ''' Enables both output buttons, takes the summary-export default from configuration and starts
    ''' on panel 0.
    ''' </summary>
    Private Sub frmStampaProduzione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.StileApplicazione.AddControl(Me, True)
        btnStampaSequenza.Enabled = True
        btnEsportaSequenza.Enabled = True
        chkEsportaDati.Checked = Manager.CFGManager.EsportaRiepilogativo
        selezionaTab(0)
    End Sub


    ''' <summary>
    ''' Picks the summary scope from the active panel. On productions it always uses the whole
    ''' production. On rows it uses production plus row, and on details production, row and detail,
    ''' unless blnStampaInteraProduzione is True, in which case the whole production is used.
    ''' Example: on uiRiga, after the user chose the selection only, the flag is False and
    ''' EsportaRiepilogativo(IDProduzione, rowID) is called.
    ''' </summary>
    Private Sub ChiamataEsportaRiepilogativo(ByRef printMng As IPrintAction, ByVal blnStampaInteraProduzione As Boolean)
        Select Case uiMain.SelectedPanel.Name
            Case "uiProduzione"
                ' A non-Nothing GroupValue means the current row is a group header, not a record,
                ' so no summary is exported.
                If grdProduzioni.CurrentRow.GroupValue Is Nothing Then
                    printMng.EsportaRiepilogativo(grdProduzioni.GetValue("IDProduzione"))
                End If

            Case "uiRiga"
                If grdRighe.CurrentRow.GroupValue Is Nothing Then
                    If Not blnStampaInteraProduzione Then
                        printMng.EsportaRiepilogativo(grdProduzioni.GetValue("IDProduzione"), grdRighe.GetValue("ID"))
                    Else
                        printMng.EsportaRiepilogativo(grdProduzioni.GetValue("IDProduzione"))
                    End If
                End If

            Case "uiDettaglio"
                If grdDettaglio.CurrentRow.GroupValue Is Nothing Then
                    If Not blnStampaInteraProduzione Then
                        printMng.EsportaRiepilogativo(grdProduzioni.GetValue("IDProduzione"), grdRighe.GetValue("ID"), grdDettaglio.GetValue("ID"))
                    Else
                        printMng.EsportaRiepilogativo(grdProduzioni.GetValue("IDProduzione"))
                    End If
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Opens the details panel only for record rows; double-clicks on group headers are ignored.
    ''' </summary>
    Private Sub grdRighe_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdRighe.DoubleClick
        If grdRighe.CurrentRow IsNot Nothing AndAlso grdRighe.CurrentRow.GroupValue Is Nothing Then
            selezionaTab(2)
        End If
    End Sub
    ''' <summary>
    ''' Runs when the details panel is selected and loads the details of the current row. Any error,
    ''' such as having no current row, is only logged.
    ''' </summary>
    Private Sub RicaricaDettaglio()
        Try
            If Me.blnCaricaDettaglioAutomatico Then
                RicaricaDettaglio(CInt(grdRighe.GetValue("ID")))
            End If
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nelle righe dettaglio di produzione.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows a single detail by ID. With several IDs it warns and keeps the last one, e.g. {12, 40,
    ''' 57} gives 57. An empty list makes Item(0) throw; the error is caught and logged, and the
    ''' flag is still restored in Finally.
    ''' </summary>
    Private Sub RicaricaDettaglio(intIDDettagli As List(Of Integer))
        Try
            Dim intIDDettaglio As Integer

            If intIDDettagli.Count > 1 Then

                frmMsgBox.MostraMessaggio("Attenzione! la matricola è presente più volte, verrà visualizzata solo l'ultima produzione.", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                intIDDettaglio = intIDDettagli.Item(intIDDettagli.Count - 1)
            Else
                intIDDettaglio = intIDDettagli.Item(0)
            End If
            ' Must be cleared before selezionaTab(2) below, whose panel change would otherwise
            ' call RicaricaDettaglio() and replace this single detail with all details of the
            ' current row.
            Me.blnCaricaDettaglioAutomatico = False
            grdDettaglio.DataSource = From appDettaglio In myDataContext.ProdDettaglio Where appDettaglio.ID = intIDDettaglio Select appDettaglio
            GridUtils.caricaNomiColonna(grdDettaglio, "ProdDettaglio")
            If grdDettaglio.DataSource IsNot Nothing Then
                ' Positions on the single result so GetValue reads its IDProduzioneRiga.
                grdDettaglio.Row = 0
                ' Narrows the rows grid to the parent row of the shown detail, so the row ID read
                ' later by the output code matches this detail.
                grdRighe.DataSource = From appriga In myDataContext.ProdRiga Where appriga.ID = CInt(grdDettaglio.GetValue("IDProduzioneRiga"))
                GridUtils.caricaNomiColonna(grdRighe, "ProdRiga")
            End If

            selezionaTab(2)
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nelle righe dettaglio di produzione.", ex)
        Finally
            Me.blnCaricaDettaglioAutomatico = True
        End Try
    End Sub


    ''' <summary>
    ''' Row &gt; -1 only checks that the rows grid has a current record; the filter uses the ID
    ''' passed in. Without a current record the detail grid is emptied.
    ''' </summary>
    Private Sub RicaricaDettaglio(intIDRiga As Integer)
        Try
            If grdRighe.Row > -1 Then

                grdDettaglio.DataSource = From appDettaglio In myDataContext.ProdDettaglio Where CInt(appDettaglio.IDProduzioneRiga) = intIDRiga Select appDettaglio
                GridUtils.caricaNomiColonna(grdDettaglio, "ProdDettaglio")

            Else

                grdDettaglio.DataSource = Nothing
            End If
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nelle righe dettaglio di produzione.", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Elabora la selezione (produzione, riga o dettaglio) e la stampa con l'IPrintAction della
    ''' configurazione: PDF o script SQL secondo TipoEsportazione, poi il riepilogo se richiesto.
    ''' </summary>
    Private Sub btnStampaSequenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampaSequenza.Click
        If grdProduzioni.CurrentRow Is Nothing Then
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_003, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Sub
        End If
        Try
            Dim blnStampaInteraProduzione As Boolean
            ' A False result means a group header was selected or processing failed (already
            ' reported), so no output is produced.
            If Not EsportaSequenza(blnStampaInteraProduzione) Then Exit Sub
            Dim printMng As IPrintAction = CreaPrintAction()
            ' With any other TipoEsportazione value nothing is printed, but the summary export
            ' below can still run.
            Select Case Manager.CFGManager.TipoEsportazione
                Case "PDF"
                    printMng.stampa(0, Nothing)
                Case "SCRIPTSQL"
                    printMng.scriptSQL(0, Nothing)
            End Select
            If chkEsportaDati.Checked Then ChiamataEsportaRiepilogativo(printMng, blnStampaInteraProduzione)
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nel processo di generazione stampa.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Elabora la selezione ed esporta la produzione nel suo pacchetto, poi il riepilogo se richiesto.
    ''' </summary>
    Private Sub btnEsportaSequenza_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsportaSequenza.Click
        If grdProduzioni.CurrentRow Is Nothing Then
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_003, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Exit Sub
        End If
        Try
            Dim blnStampaInteraProduzione As Boolean
            If Not EsportaSequenza(blnStampaInteraProduzione) Then Exit Sub
            Dim printMng As IPrintAction = CreaPrintAction()
            ' The package export always covers the whole production, passing its ID as a string.
            ' Only the summary export follows the chosen scope.
            printMng.esporta(0, CStr(grdProduzioni.GetValue("IDProduzione")))
            If chkEsportaDati.Checked Then ChiamataEsportaRiepilogativo(printMng, blnStampaInteraProduzione)
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_002, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nel processo di esportazione.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' L'IPrintAction nominato da CFGManager.PrintAction, con i suoi eventi legati a questo form.
    ''' </summary>
    Private Function CreaPrintAction() As IPrintAction
        ' The type name is "stickerManager." plus the configured class and needs a parameterless
        ' constructor. If Type.GetType does not find it, it returns Nothing and CreateInstance
        ' throws, which the calling button handlers catch and report.
        Dim printMng As IPrintAction = CType(Activator.CreateInstance(Type.GetType("stickerManager." & Manager.CFGManager.PrintAction)), IPrintAction)
        AddHandler printMng.stampaAvviata, AddressOf stampaAvviata
        AddHandler printMng.stampaTerminata, AddressOf stampaTerminata
        AddHandler printMng.exportProduzioneAvviata, AddressOf esportazioneAvviata
        AddHandler printMng.exportProduzioneTerminata, AddressOf esportazioneTerminata
        ' Warnings raised by the print action are handled by the main form.
        AddHandler printMng.segnalazioniPresenti, AddressOf frmMain.segnalazioniPresenti
        Return printMng
    End Function

    Private Sub stampaAvviata()
        Cursor.Current = Cursors.WaitCursor
    End Sub
    ''' <summary>
    ''' Restores the cursor and confirms completion only when the generated files are not opened
    ''' automatically by configuration.
    ''' </summary>
    Private Sub stampaTerminata()
        Cursor.Current = Cursors.Default
        If Not Manager.CFGManager.ApriFileGenerati Then
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_004, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End If
    End Sub

    Private Sub esportazioneAvviata()
        Cursor.Current = Cursors.WaitCursor
    End Sub
    ''' <summary>
    ''' Restores the cursor and always confirms the export with a message.
    ''' </summary>
    Private Sub esportazioneTerminata()
        Cursor.Current = Cursors.Default
        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_005, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
    End Sub
    ''' <summary>
    ''' Enables only the chosen panel, so the others can be reached only through the buttons,
    ''' double-clicks and Enter keys. Selecting it raises SelectedPanelChanged, which reloads that
    ''' panel's grid. The code uses 0 for productions, 1 for rows and 2 for details, and an index
    ''' outside the panel count throws.
    ''' </summary>
    Private Sub selezionaTab(ByVal selPan As Integer)
        For myPan As Integer = 0 To uiMain.Panels.Count - 1
            If myPan = selPan Then
                uiMain.Panels(myPan).Enabled = True
            Else
                uiMain.Panels(myPan).Enabled = False
            End If
        Next

        uiMain.SelectedPanel = uiMain.Panels(selPan)
    End Sub

    Private Sub grdProduzioni_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdProduzioni.DoubleClick
        If grdProduzioni.CurrentRow IsNot Nothing AndAlso grdProduzioni.CurrentRow.GroupValue Is Nothing Then
            selezionaTab(1)
        End If

    End Sub

    Private Sub uiMain_SelectedPanelChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles uiMain.SelectedPanelChanged
        Select Case e.Panel.Name
            Case "uiProduzione"
                ' Reloads productions with an empty search text, so returning to this panel drops
                ' any article filter applied with cmdCerca.
                CaricaListaImportazioni("")
            Case "uiRiga"
                CaricaRighe()

            Case "uiDettaglio"
                RicaricaDettaglio()

        End Select
    End Sub

    ''' <summary>
    ''' Loads the rows of the current production, or empties the grid when no production is current.
    ''' </summary>
    Private Sub CaricaRighe()
        Try
            If grdProduzioni.Row > -1 Then

                grdRighe.DataSource = From appRiga In myDataContext.ProdRiga Where CInt(appRiga.IDProduzione) = CInt(grdProduzioni.GetValue("IDProduzione")) Select appRiga
                GridUtils.caricaNomiColonna(grdRighe, "ProdRiga")
            Else

                grdRighe.DataSource = Nothing
            End If
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nelle righe produzione.", ex)
        End Try
    End Sub


    Private Sub btnProduzione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProduzione.Click
        selezionaTab(0)
    End Sub

    Private Sub btnRighe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRighe.Click
        selezionaTab(1)
    End Sub

    Private Sub btnDettaglio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDettaglio.Click
        selezionaTab(2)
    End Sub


    Private Sub grdDettaglio_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            myDataContext.SubmitChanges()
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nel salvataggio del dettaglio produzione.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enter opens the details panel; suppressing the key stops the grid from also moving to the
    ''' next row.
    ''' </summary>
    Private Sub grdRighe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grdRighe.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                selezionaTab(2)
        End Select
    End Sub

    Private Sub grdRighe_RecordUpdated(sender As Object, e As EventArgs) Handles grdRighe.RecordUpdated
        Try
            ' If saving fails, the error is logged and shown, and the pending edits are discarded
            ' from the context so they are not sent again on the next SubmitChanges.
            myDataContext.SubmitChanges()
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nel salvataggio delle righe di produzione.", ex)
            AnnullaModifichePendenti()
            frmMsgBox.MostraMessaggio("Errore nel salvataggio delle righe di produzione.", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads from the database every entity in the change set's Updates, overwriting the edited
    ''' values. Pending inserts and deletes stay in the context. A failure here is logged at Error
    ''' level only.
    ''' </summary>
    Private Sub AnnullaModifichePendenti()
        Try
            myDataContext.Refresh(System.Data.Linq.RefreshMode.OverwriteCurrentValues, myDataContext.GetChangeSet().Updates)
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Error("Errore nell'annullamento delle modifiche.", ex)
        End Try
    End Sub

    Public Sub New()
        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        If grdProduzioni.RowCount > 0 Then
            ' Positions on the first production, if any, so a current row exists when the buttons
            ' are used.
            grdProduzioni.Row = 0
        End If

    End Sub

    ''' <summary>
    ''' From productions the form is closed and disposed; from any other panel the button returns to
    ''' productions instead.
    ''' </summary>
    Private Sub cmdEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEsci.Click
        If uiMain.SelectedPanel.Name = "uiProduzione" Then
            Me.Close()
            Me.Dispose()
        Else
            selezionaTab(0)
        End If
    End Sub
    ''' <summary>
    ''' Runs the configured IBaseUtil (built with constructor argument True) on the selected scope
    ''' and reports through blnStampaInteraProduzione whether the whole production was processed.
    ''' Callers pass the same flag to ChiamataEsportaRiepilogativo. It returns False on a group
    ''' header, and also on any error after logging it and showing a message. If the panel name
    ''' matches no case, it returns True with the flag False and nothing processed.
    ''' </summary>
    Private Function EsportaSequenza(ByRef blnStampaInteraProduzione As Boolean) As Boolean
        Dim spEngine As IBaseUtil
        Try

            Dim t As Type = Type.GetType("stickerManager." & Manager.CFGManager.BaseUtil)
            Dim params(0) As Object
            params(0) = True
            spEngine = Activator.CreateInstance(t, params)
            blnStampaInteraProduzione = False
            Select Case uiMain.SelectedPanel.Name
                Case "uiProduzione"
                    ' On the productions panel the whole production is always processed.
                    If grdProduzioni.CurrentRow.GroupValue IsNot Nothing Then Return False
                    spEngine.Elabora(grdProduzioni.GetValue("IDProduzione"))
                    blnStampaInteraProduzione = True

                Case "uiRiga"
                    If grdRighe.CurrentRow.GroupValue IsNot Nothing Then Return False

                    ' Message 009 is a yes/no question. Yes processes only the selected row; No
                    ' processes the whole production and sets the flag.
                    If frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_009, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then
                        spEngine.Elabora(CInt(grdProduzioni.GetValue("IDProduzione")), CInt(grdRighe.GetValue("ID")))
                    Else
                        spEngine.Elabora(grdProduzioni.GetValue("IDProduzione"))
                        blnStampaInteraProduzione = True
                    End If

                Case "uiDettaglio"
                    If grdDettaglio.CurrentRow.GroupValue IsNot Nothing Then Return False
                    If frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_009, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then
                        ' The row ID comes from grdRighe even on the details panel, so the rows
                        ' grid's current record must be the detail's parent for these IDs to
                        ' agree.
                        spEngine.Elabora(grdProduzioni.GetValue("IDProduzione"), grdRighe.GetValue("ID"), grdDettaglio.GetValue("ID"))
                    Else
                        spEngine.Elabora(grdProduzioni.GetValue("IDProduzione"))
                        blnStampaInteraProduzione = True
                    End If

            End Select

            spEngine = Nothing
            Return True

        Catch ex As Exception

            LogManager.GetLogger("frmStampaProduzione").Error("Errore nell'esportazione della sequenza", ex)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmStampaProduzione_012, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)

            Return False

        Finally
            Try
                spEngine = Nothing
            Catch ex As Exception

            End Try

        End Try

    End Function


    ''' <summary>
    ''' Collapses the groups of the grid on the active panel only.
    ''' </summary>
    Private Sub cmdChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChiudi.Click
        Select Case uiMain.SelectedPanel.Name
            Case "uiProduzione"
                grdProduzioni.CollapseGroups()
            Case "uiRiga"
                grdRighe.CollapseGroups()
            Case "uiDettaglio"
                grdDettaglio.CollapseGroups()
        End Select

    End Sub

    ''' <summary>
    ''' Enter opens the rows panel without the grid also moving to the next row.
    ''' </summary>
    Private Sub grdProduzioni_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles grdProduzioni.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                e.SuppressKeyPress = True
                selezionaTab(1)
        End Select
    End Sub

    ''' <summary>
    ''' Filters the production list by the typed article text, using the same loader as the
    ''' productions panel.
    ''' </summary>
    Private Sub cmdCerca_Click(sender As System.Object, e As System.EventArgs) Handles cmdCerca.Click
        CercaProduzioniConArticolo(txtCercaArticolo.Text)
    End Sub
    Private Sub CercaProduzioniConArticolo(strArticolo As String)
        CaricaListaImportazioni(strArticolo)
    End Sub

    Private Sub grdRighe_FormattingRow(sender As Object, e As RowLoadEventArgs) Handles grdRighe.FormattingRow

    End Sub

    ''' <summary>
    ''' Saves detail edits. On failure it logs the error, discards the pending updates so they are
    ''' not resent, and tells the user.
    ''' </summary>
    Private Sub grdDettaglio_RecordUpdated1(sender As Object, e As EventArgs) Handles grdDettaglio.RecordUpdated
        Try
            myDataContext.SubmitChanges()
        Catch ex As Exception
            LogManager.GetLogger("frmStampaProduzione").Fatal("Errore nel salvataggio del dettaglio produzione.", ex)
            AnnullaModifichePendenti()
            frmMsgBox.MostraMessaggio("Errore nel salvataggio del dettaglio produzione.", frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub

End Class
