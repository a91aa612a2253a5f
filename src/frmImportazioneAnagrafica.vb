Imports stickerManager.Manager

''' <summary>
''' Importazione delle anagrafiche articoli (menu Anagrafiche > ImportaAnagrafiche): avvia
''' importaArticoli del gestore di importazione dello stabilimento (CFGManager.ProduzioneManager) e
''' ne mostra l'avanzamento (CaricamentoAvviato / CaricamentoTerminato) e l'esito.
''' </summary>
Public Class frmImportazioneAnagrafica

    ''' <summary>Il gestore in uso durante l'importazione, per i suoi eventi di caricamento.</summary>
    Private WithEvents importProduzione As IImportazioneProduzione

    Private Sub frmImportazioneAnagrafica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        frmMain.StileApplicazione.AddControl(Me, True)
    End Sub

    Private Sub btnImporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImporta.Click
        importa()
    End Sub

    ''' <summary>
    ''' Crea il gestore dello stabilimento e ne chiama importaArticoli. I gestori mostrano da sé i
    ''' propri messaggi (anche "non implementata"); un errore che rilanciano è riportato qui.
    ''' </summary>
    ''' <returns>L'esito di importaArticoli (False anche in caso di errore).</returns>
    Friend Function importa() As Boolean
        Dim esito As Boolean = False
        lblStato.Text = ""
        btnImporta.Enabled = False
        btnEsci.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim gestore As Object = System.Activator.CreateInstance(System.Type.GetType("stickerManager." & CFGManager.ProduzioneManager))
            importProduzione = TryCast(gestore, IImportazioneProduzione)
            esito = CType(gestore, IImportazioneArticoli).importaArticoli()
        Catch ex As Exception
            ' I gestori avvolgono l'errore originale: si mostra quello.
            lblStato.Text = If(ex.InnerException, ex).Message
            log4net.LogManager.GetLogger("frmImportazioneAnagrafica").Error("Errore nell'importazione delle anagrafiche.", ex)
        Finally
            importProduzione = Nothing
            Cursor.Current = Cursors.Default
            btnImporta.Enabled = True
            btnEsci.Enabled = True
        End Try
        Return esito
    End Function

    Private Sub caricamentoAvviato() Handles importProduzione.CaricamentoAvviato
        lblStato.Text = My.Resources.LocalizedStrings.frmImportazioneAnagrafica_001
        ' L'importazione gira su questo thread: il testo va disegnato prima che parta.
        lblStato.Refresh()
    End Sub

    Private Sub caricamentoTerminato() Handles importProduzione.CaricamentoTerminato
        lblStato.Text = My.Resources.LocalizedStrings.frmImportazioneAnagrafica_002
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

End Class
