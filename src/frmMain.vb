' Main window of the application, which routes each explorer-bar menu click, by item key, to the
' dialog or import routine it names. The constructor sets the base language and loads the
' configuration before the designer builds the controls. The Load handler then reads that
' configuration to set up logging, the status bar clock and which menu entries are visible. Once
' the window is shown, an auto-update check runs and can close the window. Every failure in
' import, update or warning display is caught inside this form.
Imports System.IO
Imports Janus.Windows.ExplorerBar
Imports System.Windows.Forms
Imports System.Threading
Imports System.Threading.Thread
Imports System.ComponentModel
Imports log4net
Imports stickerManager.Manager

Public Class frmMain

    ''' <summary>
    ''' Class-level logger, used only by the update check in frmMain_Shown.
    ''' </summary>
    Private Shared ReadOnly logger As ILog = LogManager.GetLogger("frmMain")


#Region "Varie"

    Private Sub btnMappaCampi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Keys that match no Case do nothing. The wait cursor is set before each dialog opens and
    ''' reset after the dialog returns.
    ''' </summary>
    Private Sub BarraMenu_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles BarraMenu.ItemClick

        ' Declared outside the Try so the Finally of the "ImportProduzione" branch can close the
        ' splash screen whether the import succeeds or throws.
        Dim schermataAttesa As frmSplashWait = Nothing

        Select Case e.Item.Key

            Case "ImportaAnagrafiche"
                Cursor.Current = Cursors.WaitCursor
                frmImportazioneAnagrafica.ShowDialog()
                Cursor.Current = Cursors.Default

            Case "GestioneAnagrafiche"
                Cursor.Current = Cursors.WaitCursor
                frmArticoli.ShowDialog()
                Cursor.Current = Cursors.Default

            Case "ImportaProduzione"
                Cursor.Current = Cursors.WaitCursor
                ' The same form is opened in import mode here and in new-production mode under
                ' "CreaProduzione".
                frmImportazioneProduzione.showImport()
                Cursor.Current = Cursors.Default

            Case "CreaProduzione"
                Cursor.Current = Cursors.WaitCursor
                frmImportazioneProduzione.showNuovaProduzione()
                Cursor.Current = Cursors.Default

            Case "PDF"

                Cursor.Current = Cursors.WaitCursor
                Dim stampapr As New frmStampaProduzione
                stampapr.ShowDialog()
                ' Forms created with New are disposed after their modal call. Default-instance
                ' forms such as frmArticoli are not.
                stampapr.Dispose()
                Cursor.Current = Cursors.Default

            Case "MappaCampiPDF"
                Cursor.Current = Cursors.WaitCursor
                frmGestioneModuliPDF.ShowDialog()
                Cursor.Current = Cursors.Default

            Case "GestioneLinee"
                Cursor.Current = Cursors.WaitCursor
                Dim ln As New dlgGestioneLinee(Nothing)
                ln.ShowDialog()
                ln.Dispose()
                Cursor.Current = Cursors.Default

            Case "GestioneKit"

                Cursor.Current = Cursors.WaitCursor
                Dim kt As New frmGestioneKit
                kt.ShowDialog()
                kt.Dispose()
                Cursor.Current = Cursors.Default

            Case "GestioneTraduzioni"

                Cursor.Current = Cursors.WaitCursor
                Dim lang As New frmGestioneLingua
                lang.ShowDialog()
                lang.Dispose()
                Cursor.Current = Cursors.Default

            Case "GestioneDescrizione"
                Cursor.Current = Cursors.WaitCursor
                ' Opened modeless, so the cursor goes back to default as soon as the form appears.
                frmDesvar.Show()
                Cursor.Current = Cursors.Default

            Case "GestioneLingua"

                Cursor.Current = Cursors.WaitCursor
                ' Restarting on OK lets the new language apply, because the constructor sets the
                ' language before InitializeComponent runs.
                If frmLingua.ShowDialog() = DialogResult.OK Then Application.Restart()
                Cursor.Current = Cursors.Default

            Case "ContatoreMatricole"
                Cursor.Current = Cursors.WaitCursor
                Dim prg As New frmModificaProgressivi
                prg.ShowDialog()
                prg.Dispose()
                Cursor.Current = Cursors.Default

            Case "ImportProduzione"
                Try

                    selFileImport.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
                    ' With Multiselect on, every chosen file is passed to the import through
                    ' FileNames.
                    selFileImport.Multiselect = True

                    Dim esitoSelezione As DialogResult = selFileImport.ShowDialog()

                    ' The import runs only when the user confirmed and at least one file name was
                    ' returned.
                    If esitoSelezione = DialogResult.OK AndAlso selFileImport.FileName <> "" Then
                        Dim prnMg As New PrintManager

                        If schermataAttesa Is Nothing Then schermataAttesa = New frmSplashWait
                        schermataAttesa.Show()
                        ' Update paints the splash screen right away, because the import that
                        ' follows runs on the UI thread.
                        schermataAttesa.Update()

                        prnMg.importa(selFileImport.FileNames)


                        frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmMain_ImportazioneFileLogoTerminata, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                    End If
                Catch ex As Exception
                    ' The exception text is appended under the localized error message.
                    frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmMain_SegnalazioneErroreImport & vbCrLf & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                Finally

                    If Not schermataAttesa Is Nothing Then
                        schermataAttesa.Close()
                        schermataAttesa.Dispose()
                        schermataAttesa = Nothing
                    End If


                    ' Lets pending window messages run after the splash screen closes.
                    My.Application.DoEvents()
                End Try

            Case "EsportazioneDati"
                Cursor.Current = Cursors.WaitCursor
                frmEsportazioneDati.ShowDialog()
                Cursor.Current = Cursors.Default


        End Select

    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.Control And e.Alt And e.Shift And e.KeyCode = Keys.I Then
            Dim impo As New frmImpostazioni
            impo.ShowDialog()
            impo.Dispose()
        End If
    End Sub

    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' Appends the base language name to the window title.
        Me.Text = Me.Text & "      (" & LocalizationManager.leggiNomeLinguaBase & ")"

        ' Logging is configured from the file path held in the settings before the first log entry
        ' is written.
        log4net.Config.XmlConfigurator.Configure(New FileInfo(My.Settings.Log4NetConfig))
        Dim startLogger As log4net.ILog = log4net.LogManager.GetLogger("Avvio")
        startLogger.Debug("Applicazione avviata")

        StatusBar.Panels.Item("UserName").Text = My.User.Name
        ' Starts the timer that refreshes the date and time panel of the status bar.
        TimerData.Start()

        ' non mi è possibile visualizzare sia 'esportazione che i kit in quanto
        ' utilizzano la stessare struttura dati
        ImpostaBarraVisualizzazione()
    End Sub

#End Region

#Region "Timer"

    Private Sub TimerData_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerData.Tick
        StatusBar.Panels.Item("DataOra").Text = Now.ToShortDateString & "  " & Now.ToLongTimeString
    End Sub

#End Region

    ''' <summary>
    ''' The four public fields below are passed as arguments to the auto-update call in
    ''' frmMain_Shown.
    ''' </summary>
    Public RemotePath As String = "https://updates.vendor.example/UpdatesFolder/stickerManager_New"
    Public RemoteIPPing As String = "http://127.0.0.1"
    Public RemoteProxy As String = "proxy.customer.example"
    Public RemoteProxyPort As String = "8080"

    Public Sub New()


        ' Chiamata richiesta da Progettazione Windows Form.
        LocalizationManager.settaLinguaBase()
        InitializeComponent()

        ' Aggiungere il codice di inizializzazione dopo la chiamata a InitializeComponent

        CFGManager.caricaImpostazioni()
    End Sub

    ''' <summary>
    ''' Mostra le segnalazioni che sono presenti
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub segnalazioniPresenti(ByVal lstSegnalazioni As Object)

        ' Any failure, including an argument that is not a List(Of String), ends the method
        ' without showing a dialog.
        Try
            Dim lstAvvisi As List(Of String) = CType(lstSegnalazioni, List(Of String))
            ' Duplicates are dropped. For example, {"A","B","A"} adds two rows, and the label
            ' becomes "2 " followed by its original text.
            If lstAvvisi IsNot Nothing AndAlso lstAvvisi.Distinct.Count > 0 Then

                Dim dlgAvvisi As New dlgSegnalazioni

                For Each msg As String In lstAvvisi.Distinct
                    dlgAvvisi.grdSegnalazione.AddItem(msg)
                Next

                dlgAvvisi.lblNumAvvisi.Text = lstAvvisi.Distinct.Count & " " & dlgAvvisi.lblNumAvvisi.Text

                dlgAvvisi.ShowDialog()
                dlgAvvisi.Dispose()

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' For example, with VisualizzaSoloEsportazioni True and ImportaProduzioni True, the "Stampa"
    ''' group keeps only "ImportProduzione" visible and every other group is hidden.
    ''' </summary>
    Private Sub ImpostaBarraVisualizzazione()

        For Each gr As ExplorerBarGroup In BarraMenu.Groups

            ' In the "Stampa" group, the "ImportProduzione" item follows ImportaProduzioni alone.
            If gr.Key = "Stampa" Then
                For Each itm As ExplorerBarItem In gr.Items
                    If itm.Key = "ImportProduzione" Then
                        itm.Visible = CFGManager.ImportaProduzioni
                    End If
                Next
            End If

            ' la gestione dei group assume il comportamento del nodo padre
            If gr.Key = "Stampa" Then
                For Each itm As ExplorerBarItem In gr.Items
                    If itm.Key <> "ImportProduzione" Then
                        ' The remaining "Stampa" items are hidden when the export-only mode is on.
                        itm.Visible = Not CFGManager.VisualizzaSoloEsportazioni
                    End If
                Next
            Else
                ' Any other group is hidden as a whole in export-only mode. Its item flags below
                ' still decide what shows when the group is visible.
                gr.Visible = Not CFGManager.VisualizzaSoloEsportazioni

                For Each itm As ExplorerBarItem In gr.Items
                    If itm.Key = "ImportProduzione" Then
                        itm.Visible = Not CFGManager.VisualizzaSoloEsportazioni
                    End If
                    If itm.Key = "ContatoreMatricole" Then
                        ' The serial-number counter entry appears only when matricola editing is
                        ' enabled.
                        itm.Visible = CFGManager.AbilitaModificaMatricola
                    End If
                Next

            End If

        Next

    End Sub

    Private Sub frmMain_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        Try
            Dim upd As New AutoUpdate.AutoUpdate

            Dim lstStabilimenti As New List(Of String)
            ' The update check receives a list holding only the configured plant code.
            lstStabilimenti.Add(CFGManager.CodStabilimento)

            If (upd.AutoUpdate(remotePath:=RemotePath, localIPPing:=RemoteIPPing, remoteProxy:=RemoteProxy, remoteProxyPort:=RemoteProxyPort, listaStabilimenti:=lstStabilimenti)) Then
                ' A True result from AutoUpdate closes the main window.
                Me.Close()
            End If
        Catch ex As Exception
            ' Update errors are logged and reported to the user, and the application keeps
            ' running.
            logger.Error("Errore nel controllo dell'aggiornamento." + vbCrLf + ex.Message)
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmMain_SegnalazioneErroreAutoUpdate, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try


    End Sub

End Class
