Imports log4net
Imports System.Windows.Forms
Imports System.Xml
Imports System.Xml.Serialization
Imports System.IO
Partial Public Class frmImpostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies settings into controls one by one, top to bottom. An exception on any line jumps to
    ''' the Catch, so every control after the failing line keeps its designer default. The failure
    ''' is logged as fatal and a localized message box is shown instead of propagating.
    ''' </summary>
    Private Sub CaricaImpostazioni()
        Try
            txtConnessione.Text = My.Settings.stickerDBConnectionString
            txtProduzioneManager.Text = Manager.CFGManager.ProduzioneManager
            txtProduzioneConfig.Text = My.Settings.ProduzioneConfig
            txtPrintAction.Text = Manager.CFGManager.PrintAction
            txtLinguaBase.Text = Manager.CFGManager.LinguaBase
            txtCodStabilimento.Text = Manager.CFGManager.CodStabilimento
            txtComportamentoStabilimento.Text = Manager.CFGManager.ComportamentoStabilimento
            txtArticoloManager.Text = Manager.CFGManager.ArticoliManager
            txtBaseUtil.Text = Manager.CFGManager.BaseUtil

            chkEliminaFileTxtDopoImport.Checked = Manager.CFGManager.EliminaFileTxtDopoImport
            txtPathFileTxtArchivio.Text = Manager.CFGManager.PathFileTxtArchivio

            chkImportaProduzione.Checked = Manager.CFGManager.ImportaProduzioni
            chkEsportaGestionale.Checked = Manager.CFGManager.EsportaGestionale
            chkVisualizzaSoloImportazioni.Checked = Manager.CFGManager.VisualizzaSoloEsportazioni
            chkEsportaRiepilogo.Checked = Manager.CFGManager.EsportaRiepilogativo

            chkUtilizzaproceduraaggiornamentoesterno.Checked = Manager.CFGManager.AttivaProceduraAggiornamento
            txtProceduraAggiornamentoEsterno.Text = Manager.CFGManager.FileDiProceduraAggiornamentoEsterno

            txtPathImmagini.Text = Manager.CFGManager.PathFileImmagine
            txtPathTXT.Text = Manager.CFGManager.pathTXT
            txtPathPDF.Text = Manager.CFGManager.PathPDF
            txtPathTMP.Text = Manager.CFGManager.PathTMP

            txtPathModuli.Text = Manager.CFGManager.pathModuli
            txtPathAllegati.Text = Manager.CFGManager.pathAllegati

            txtFilesImportazione.Text = Manager.CFGManager.FilesImportazione

            txtPathFont.Text = Manager.CFGManager.PathFont

            txtFTPPath.Text = Manager.CFGManager.FTPPath
            txtFTPUser.Text = Manager.CFGManager.FTPUser
            txtFTPPassword.Text = Manager.CFGManager.FTPPassword

            chkUtilizzaFTPScambioDati.Checked = Manager.CFGManager.UtilizzaFTPScambioDati
            txtScambioFTPServer.Text = Manager.CFGManager.FTPScambioDatiServer
            txtScambioFTPUtente.Text = Manager.CFGManager.FTPScambioDatiUser
            txtScambioFTPPassword.Text = Manager.CFGManager.FTPScambioDatiPassword

            txtLblStabilimento.Text = Manager.CFGManager.lblStabilimento
            txtLblSettimana.Text = Manager.CFGManager.lblSettimana
            txtLblAnno.Text = Manager.CFGManager.lblAnno

            txtLblModulo.Text = Manager.CFGManager.lblModulo
            txtLblLinea.Text = Manager.CFGManager.lblLinea

            txtAllegatoSchemaElettrico.Text = Manager.CFGManager.allegatoSchemaElettrici
            txtAllegatoManuale.Text = Manager.CFGManager.allegatoManualeUso
            txtAllegatiPageWidth.Text = Manager.CFGManager.allegatiPageWidth
            txtAllegatiPageHeight.Text = Manager.CFGManager.allegatiPageHeight

            txtLblIDProduzione.Text = Manager.CFGManager.lblIDProduzione
            txtLblKit.Text = Manager.CFGManager.lblKit
            txtLblPadre.Text = Manager.CFGManager.lblArticoloPadre
            txtLblPadreProduzione.Text = Manager.CFGManager.lblArticoloPadreProduzione
            txtLblNote3.Text = Manager.CFGManager.LblNote3
            txtlblBarcodeEANPrintPDF.Text = Manager.CFGManager.lblBarcodeEAN13
            txtLblQta.Text = Manager.CFGManager.lblQuantitaRiga
            txtLblOrdine.Text = Manager.CFGManager.lblOrdine

            txtRagSocCostruttore.Text = Manager.CFGManager.RagioneSocialeCostruttore
            txtMadeIN.Text = Manager.CFGManager.MadeIN
            txtCodiceCE.Text = Manager.CFGManager.CodiceCE
            txtCaratteriPerSimboli.Text = Manager.CFGManager.CaratteriPerSimboli

            chkEsportaFilesModuli.Checked = Manager.CFGManager.esportaFilesModuli
            chkEsportaFilesAllegati.Checked = Manager.CFGManager.esportaFilesAllegati

            ' The combo is positioned by value, so the stored import type is converted to Integer
            ' to match the combo's item values.
            cmdTipoImportazioneFileProduzione.SelectedValue = CInt(Manager.CFGManager.TipoImportFileProduzione)
            chkEseguiPostElaborazione.Checked = Manager.CFGManager.EseguiPostElaborazione
            txtPostElaborazione.Text = Manager.CFGManager.PostElaborazione

            chkApriFileGenerati.Checked = Manager.CFGManager.ApriFileGenerati

            ' The stored export type must be exactly "PDF" or "SCRIPTSQL", and only the matching
            ' checkbox is set. Any other string throws, so the export script and every control
            ' after it stay unloaded.
            Select Case Manager.CFGManager.TipoEsportazione
                Case "PDF"
                    chkEsportaPDF.Checked = True
                Case "SCRIPTSQL"
                    chkEsportaScript.Checked = True
                Case Else
                    Throw New Exception(My.Resources.LocalizedStrings.frmImpostazioni_001)
            End Select
            txtScriptDiExport.Text = Manager.CFGManager.ScriptEsportazione

            chkSegnalaArticoliStato1.Checked = Manager.CFGManager.SegnalaArticoloInStatoDaControllare

            chkScriptEsportaRiepilogo.Checked = Manager.CFGManager.AttivaScriptEsportaRiepilogo
            txtScriptEsportaRiepilogo.Text = Manager.CFGManager.ScriptEsportaRiepilogo

            chkAbilitaModificaMatricola.Checked = Manager.CFGManager.AbilitaModificaMatricola
            chkChiediDatiRiga.Checked = Manager.CFGManager.ChiediDatiRiga

            chkImportaProduzioneConAnagraficaCompleta.Checked = Manager.CFGManager.ImportaProduzioneConAnagraficaCompleta
            chkDebug.Checked = Manager.CFGManager.Debug



            chkDividiPDF.Checked = Manager.CFGManager.DividiFilePDF
            txtNumeroMassimoPaginePerFile.Text = Manager.CFGManager.NumeroMassimoPaginePerFile
            txtCampoChiaveArticoloPrintPDF.Text = Manager.CFGManager.CampoChiaveArticoloPrintPDF

            chkRichiediAvvisi.Checked = Manager.CFGManager.RichiediAvvisi

            chkDebugStampaImmagineTest.Checked = Manager.CFGManager.DebugStampaImmagineTest
            txtImmagineDebug.Text = Manager.CFGManager.ImmagineDebug

        Catch ex As Exception
            ' The logger is looked up by the name "frmImpostazioni" only when loading fails.
            Dim _logger As ILog = LogManager.GetLogger("frmImpostazioni")
            _logger.Fatal("Errore nella lettura dei dati da file di configurazione.", ex)
            ' Shows the same localized string used for an unknown export type, whatever the actual
            ' exception was.
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImpostazioni_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub
    ''' <summary>
    ''' InitializeComponent must come first because it creates the controls that the style
    ''' assignment and CaricaImpostazioni use.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        VisualStyleManager1 = frmMain.StileApplicazione

        Me.CaricaImpostazioni()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub SalvaElemento(ByRef _Doc As XmlDocument, ByVal strParametro As String, ByVal strValore As String)
        Dim _Element As XmlNode
        _Element = _Doc.SelectSingleNode("configuration/applicationSettings/stickerManager.My.MySettings/setting[@name='" & strParametro & "']/value")
        If IsNothing(_Element) Then
            Throw New Exception("Errore nel parametro " & strParametro)
        End If
        _Element.InnerText = strValore
    End Sub
    Private Sub SalvaConnessione(ByRef _Doc As XmlDocument, ByVal strParametro As String, ByVal strValore As String)
        Dim _Connessione As XmlNode
        _Connessione = _Doc.SelectSingleNode("configuration/connectionStrings/add[@name='stickerManager.My.MySettings." & strParametro & "']")
        If IsNothing(_Connessione) Then
            Throw New Exception("Stringa di connessione mancante")
        End If
        With _Connessione
            ' If the add element has no connectionString attribute, Attributes returns Nothing and
            ' setting Value raises a NullReferenceException.
            .Attributes("connectionString").Value = strValore
        End With
    End Sub
    ''' <summary>
    ''' A Boolean third argument selects this overload. It writes to the applicationSettings value
    ''' element, the same place SalvaElemento writes, not to connectionStrings. It stores the
    ''' literal text "True" or "False".
    ''' </summary>
    Private Sub SalvaConnessione(ByRef _Doc As XmlDocument, ByVal strParametro As String, ByVal blnValore As Boolean)
        Dim _Element As XmlNode
        _Element = _Doc.SelectSingleNode("configuration/applicationSettings/stickerManager.My.MySettings/setting[@name='" & strParametro & "']/value")
        If IsNothing(_Element) Then
            Throw New Exception("Errore nel parametro " & strParametro)
        End If
        With _Element
            If blnValore Then
                .InnerText = "True"
            Else
                .InnerText = "False"
            End If
        End With

    End Sub

    Private Sub cmdSelezionaFileAggiornamento_Click(sender As System.Object, e As System.EventArgs) Handles cmdSelezionaFileAggiornamento.Click
        Me.SelezionafilePerAggiornamentoDB()
    End Sub

    ''' <summary>
    ''' Clearing FileName stops the dialog from proposing the previous choice.
    ''' </summary>
    Private Sub SelezionafilePerAggiornamentoDB()
        Me.dlgSelezionaFile.FileName = ""
        Me.dlgSelezionaFile.Title = "Seleziona il file da eseguire prima dell'aggiornamento"
        Dim _dlgRes As System.Windows.Forms.DialogResult
        _dlgRes = dlgSelezionaFile.ShowDialog()
        ' Abort or Cancel leaves both the text box and CFGManager unchanged. Any other result
        ' stores the chosen path in both at once, without waiting for a save.
        If _dlgRes = Windows.Forms.DialogResult.Abort _
            Or _dlgRes = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Me.txtProceduraAggiornamentoEsterno.Text = dlgSelezionaFile.FileName
        Manager.CFGManager.FileDiProceduraAggiornamentoEsterno = dlgSelezionaFile.FileName
    End Sub

    ''' <summary>
    ''' Reads Checked as it stands when Click is raised and copies it into CFGManager immediately.
    ''' </summary>
    Private Sub chkUtilizzaproceduraaggiornamentoesterno_Click(sender As System.Object, e As System.EventArgs) Handles chkUtilizzaproceduraaggiornamentoesterno.Click
        Manager.CFGManager.AttivaProceduraAggiornamento = chkUtilizzaproceduraaggiornamentoesterno.Checked
        ' Turning the option off also erases the stored file path. Turning it back on therefore
        ' always opens the picker, unless the text box still holds a path.
        If Not chkUtilizzaproceduraaggiornamentoesterno.Checked Then
            Manager.CFGManager.FileDiProceduraAggiornamentoEsterno = ""
            txtProceduraAggiornamentoEsterno.Text = ""
        Else
            If Me.txtProceduraAggiornamentoEsterno.Text = "" Then
                ' If the user cancels this dialog, the procedure stays active with an empty file
                ' path.
                SelezionafilePerAggiornamentoDB()
            End If
        End If
    End Sub



    ''' <summary>
    ''' Fills the four manager class-name text boxes from a numbered preset. CFGManager is not
    ''' touched here; the boxes only carry the names.
    ''' </summary>
    Private Sub cmbConfiguraManager_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbConfiguraManager.SelectedIndexChanged
        Dim _valore As Object
        _valore = cmbConfiguraManager.SelectedValue
        ' SelectedValue is an Object, so the cases are compared late-bound. A value of -1 or
        ' anything outside 0 to 4 leaves the boxes as they are. A Nothing value compares equal to
        ' 0, so it applies the first preset.
        Select Case _valore
            Case -1
            Case 0
                ' Preset 0 mixes a "Dranetro" import manager and article class with a "Sytavio"
                ' base utility, unlike the other presets, which share one prefix.
                txtProduzioneManager.Text = "DranetroImportManager"
                txtArticoloManager.Text = "DranetroArticoloImpl"
                txtBaseUtil.Text = "SytavioBaseUtil"
                txtPrintAction.Text = "PrintManager"
            Case 1
                txtProduzioneManager.Text = "VelvoroImportManager"
                txtArticoloManager.Text = "VelvoroArticoloImpl"
                txtBaseUtil.Text = "VelvoroBaseUtil"
                ' The Velvoro preset is the only one with its own print action; all others use
                ' "PrintManager".
                txtPrintAction.Text = "PrintManagerVelvoro"
            Case 2
                txtProduzioneManager.Text = "EvdafenImportManager"
                txtArticoloManager.Text = "EvdafenArticoloImpl"
                txtBaseUtil.Text = "EvdafenBaseUtil"
                txtPrintAction.Text = "PrintManager"
            Case 3
                txtProduzioneManager.Text = "TorlanoImportManager"
                txtArticoloManager.Text = "TorlanoArticoloImpl"
                txtBaseUtil.Text = "TorlanoBaseUtil"
                txtPrintAction.Text = "PrintManager"
            Case 4
                txtProduzioneManager.Text = "PelvonixImportManager"
                txtArticoloManager.Text = "PelvonixArticoloImpl"
                txtBaseUtil.Text = "PelvonixBaseUtil"
                txtPrintAction.Text = "PrintManager"
        End Select
    End Sub



    ''' <summary>
    ''' Despite its name, this handler is bound to txtCaratteriPerSimboli and does nothing when the
    ''' text changes.
    ''' </summary>
    Private Sub EditBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtCaratteriPerSimboli.TextChanged

    End Sub

    ''' <summary>
    ''' Does nothing on text change; the debug image path is read only from the text box's current
    ''' value.
    ''' </summary>
    Private Sub txtImmagineDebug_TextChanged(sender As Object, e As EventArgs) Handles txtImmagineDebug.TextChanged

    End Sub
End Class
