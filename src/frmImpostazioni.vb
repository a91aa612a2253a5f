' Handles the settings dialog, pushing edited values back into the program's configuration.
' Closing disposes the form. Saving loads the executable's .config file into an XmlDocument, then
' walks the form's controls in a fixed sequence, comparing most of them with the current value and
' writing only those that differ. Two values, the connection string and ProduzioneConfig, are
' compared with My.Settings and handed to SalvaConnessione and SalvaElemento together with the
' loaded document, which is saved back to the same path; every other value is assigned to a
' Manager.CFGManager property. The whole save runs in one Try block, so any failure logs and shows
' one localized error message instead of the success notice.
Imports System.Xml
Imports System.Xml.XPath
Imports log4net

Partial Public Class frmImpostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Close raises the form's closing events and shuts the form; the explicit Dispose afterwards
    ''' releases the window handle and child controls even when the form was shown with ShowDialog,
    ''' where Close alone does not dispose it.
    ''' </summary>
    Private Sub btnEsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters: the config file is loaded first so the XML-backed settings can be edited in
    ''' memory, the CFGManager properties are set next, and Save runs last, so a throw at any step
    ''' skips Save while property assignments already made stay in effect.
    ''' </summary>
    Private Sub btnSalva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        Try
            ' The single document built here is the one passed to SalvaConnessione and
            ' SalvaElemento and the one written by the Save near the end.
            Dim xmlDoc As New XmlDocument
            ' The path is built from ProductName, which is the executable's name (stickerManager).
            ' If the .exe.config is missing or is not well-formed XML, Load throws and nothing at
            ' all is saved.
            xmlDoc.Load(My.Application.Info.DirectoryPath & "\" & My.Application.Info.ProductName & ".exe.config")

            ' Compared against My.Settings, that is the value held by the running process, not
            ' against the file; if the file was edited by hand since launch, leaving the box at
            ' the running value counts as no change and the file keeps that edit.
            If txtConnessione.Text <> My.Settings.stickerDBConnectionString Then
                SalvaConnessione(xmlDoc, "stickerDBConnectionString", txtConnessione.Text)
            End If
            ' From here most settings go to Manager.CFGManager properties instead of the XML
            ' document; each inequality test means a setter runs only when the field really
            ' differs, e.g. if txtProduzioneManager still shows the current value, the setter is
            ' not called at all.
            If txtProduzioneManager.Text <> Manager.CFGManager.ProduzioneManager Then
                Manager.CFGManager.ProduzioneManager = txtProduzioneManager.Text
            End If
            ' Second and last setting routed through the XmlDocument; like the connection string,
            ' it is compared with My.Settings rather than with a CFGManager property.
            If txtProduzioneConfig.Text <> My.Settings.ProduzioneConfig Then
                SalvaElemento(xmlDoc, "ProduzioneConfig", txtProduzioneConfig.Text)
            End If
            If txtPrintAction.Text <> Manager.CFGManager.PrintAction Then
                Manager.CFGManager.PrintAction = txtPrintAction.Text
            End If
            If txtLinguaBase.Text <> Manager.CFGManager.LinguaBase Then
                Manager.CFGManager.LinguaBase = txtLinguaBase.Text
            End If
            If txtCodStabilimento.Text <> Manager.CFGManager.CodStabilimento Then
                Manager.CFGManager.CodStabilimento = txtCodStabilimento.Text
            End If
            If txtComportamentoStabilimento.Text <> Manager.CFGManager.ComportamentoStabilimento Then
                Manager.CFGManager.ComportamentoStabilimento = txtComportamentoStabilimento.Text
            End If
            If txtArticoloManager.Text <> Manager.CFGManager.ArticoliManager Then
                Manager.CFGManager.ArticoliManager = txtArticoloManager.Text
            End If
            If txtBaseUtil.Text <> Manager.CFGManager.BaseUtil Then
                Manager.CFGManager.BaseUtil = txtBaseUtil.Text
            End If
            ' Checkbox settings compare the Boolean Checked state with the stored value in the
            ' same way, so toggling a box off and back on before saving writes nothing.
            If chkEliminaFileTxtDopoImport.Checked <> Manager.CFGManager.EliminaFileTxtDopoImport Then
                Manager.CFGManager.EliminaFileTxtDopoImport = chkEliminaFileTxtDopoImport.Checked
            End If
            If txtPathFileTxtArchivio.Text <> Manager.CFGManager.PathFileTxtArchivio Then
                Manager.CFGManager.PathFileTxtArchivio = txtPathFileTxtArchivio.Text
            End If
            If chkImportaProduzione.Checked <> Manager.CFGManager.ImportaProduzioni Then
                Manager.CFGManager.ImportaProduzioni = chkImportaProduzione.Checked
            End If
            If chkEsportaGestionale.Checked <> Manager.CFGManager.EsportaGestionale Then
                Manager.CFGManager.EsportaGestionale = chkEsportaGestionale.Checked
            End If
            ' This pairing decides which setting the box edits: chkVisualizzaSoloImportazioni
            ' drives the VisualizzaSoloEsportazioni property.
            If chkVisualizzaSoloImportazioni.Checked <> Manager.CFGManager.VisualizzaSoloEsportazioni Then
                Manager.CFGManager.VisualizzaSoloEsportazioni = chkVisualizzaSoloImportazioni.Checked
            End If
            If chkEsportaRiepilogo.Checked <> Manager.CFGManager.EsportaRiepilogativo Then
                Manager.CFGManager.EsportaRiepilogativo = chkEsportaRiepilogo.Checked
            End If
            If chkUtilizzaproceduraaggiornamentoesterno.Checked <> Manager.CFGManager.AttivaProceduraAggiornamento Then
                Manager.CFGManager.AttivaProceduraAggiornamento = chkUtilizzaproceduraaggiornamentoesterno.Checked
            End If
            If txtProceduraAggiornamentoEsterno.Text <> Manager.CFGManager.FileDiProceduraAggiornamentoEsterno Then
                Manager.CFGManager.FileDiProceduraAggiornamentoEsterno = txtProceduraAggiornamentoEsterno.Text
            End If
            If txtPathImmagini.Text <> Manager.CFGManager.PathFileImmagine Then
                Manager.CFGManager.PathFileImmagine = txtPathImmagini.Text
            End If
            If txtPathTXT.Text <> Manager.CFGManager.pathTXT Then
                Manager.CFGManager.pathTXT = txtPathTXT.Text
            End If
            If txtPathPDF.Text <> Manager.CFGManager.PathPDF Then
                Manager.CFGManager.PathPDF = txtPathPDF.Text
            End If
            If txtPathTMP.Text <> Manager.CFGManager.PathTMP Then
                Manager.CFGManager.PathTMP = txtPathTMP.Text
            End If
            If txtPathModuli.Text <> Manager.CFGManager.pathModuli Then
                Manager.CFGManager.pathModuli = txtPathModuli.Text
            End If
            If txtPathAllegati.Text <> Manager.CFGManager.pathAllegati Then
                Manager.CFGManager.pathAllegati = txtPathAllegati.Text
            End If
            If txtFilesImportazione.Text <> Manager.CFGManager.FilesImportazione Then
                Manager.CFGManager.FilesImportazione = txtFilesImportazione.Text
            End If
            If txtPathFont.Text <> Manager.CFGManager.PathFont Then
                Manager.CFGManager.PathFont = txtPathFont.Text
            End If
            If txtFTPPath.Text <> Manager.CFGManager.FTPPath Then
                Manager.CFGManager.FTPPath = txtFTPPath.Text
            End If
            If txtFTPUser.Text <> Manager.CFGManager.FTPUser Then
                Manager.CFGManager.FTPUser = txtFTPUser.Text
            End If
            If txtFTPPassword.Text <> Manager.CFGManager.FTPPassword Then
                Manager.CFGManager.FTPPassword = txtFTPPassword.Text
            End If
            If chkUtilizzaFTPScambioDati.Checked <> Manager.CFGManager.UtilizzaFTPScambioDati Then
                Manager.CFGManager.UtilizzaFTPScambioDati = chkUtilizzaFTPScambioDati.Checked
            End If
            If txtScambioFTPServer.Text <> Manager.CFGManager.FTPScambioDatiServer Then
                Manager.CFGManager.FTPScambioDatiServer = txtScambioFTPServer.Text
            End If
            If txtScambioFTPUtente.Text <> Manager.CFGManager.FTPScambioDatiUser Then
                Manager.CFGManager.FTPScambioDatiUser = txtScambioFTPUtente.Text
            End If
            If txtScambioFTPPassword.Text <> Manager.CFGManager.FTPScambioDatiPassword Then
                Manager.CFGManager.FTPScambioDatiPassword = txtScambioFTPPassword.Text
            End If
            If txtLblStabilimento.Text <> Manager.CFGManager.lblStabilimento Then
                Manager.CFGManager.lblStabilimento = txtLblStabilimento.Text
            End If
            If txtLblSettimana.Text <> Manager.CFGManager.lblSettimana Then
                Manager.CFGManager.lblSettimana = txtLblSettimana.Text
            End If
            If txtLblAnno.Text <> Manager.CFGManager.lblAnno Then
                Manager.CFGManager.lblAnno = txtLblAnno.Text
            End If
            If txtLblModulo.Text <> Manager.CFGManager.lblModulo Then
                Manager.CFGManager.lblModulo = txtLblModulo.Text
            End If
            If txtLblLinea.Text <> Manager.CFGManager.lblLinea Then
                Manager.CFGManager.lblLinea = txtLblLinea.Text
            End If
            If txtAllegatoSchemaElettrico.Text <> Manager.CFGManager.allegatoSchemaElettrici Then
                Manager.CFGManager.allegatoSchemaElettrici = txtAllegatoSchemaElettrico.Text
            End If
            If txtAllegatoManuale.Text <> Manager.CFGManager.allegatoManualeUso Then
                Manager.CFGManager.allegatoManualeUso = txtAllegatoManuale.Text
            End If
            If txtAllegatiPageWidth.Text <> Manager.CFGManager.allegatiPageWidth Then
                Manager.CFGManager.allegatiPageWidth = txtAllegatiPageWidth.Text
            End If
            If txtAllegatiPageHeight.Text <> Manager.CFGManager.allegatiPageHeight Then
                Manager.CFGManager.allegatiPageHeight = txtAllegatiPageHeight.Text
            End If
            If txtLblIDProduzione.Text <> Manager.CFGManager.lblIDProduzione Then
                Manager.CFGManager.lblIDProduzione = txtLblIDProduzione.Text
            End If
            If txtLblKit.Text <> Manager.CFGManager.lblKit Then
                Manager.CFGManager.lblKit = txtLblKit.Text
            End If
            If txtLblPadre.Text <> Manager.CFGManager.lblArticoloPadre Then
                Manager.CFGManager.lblArticoloPadre = txtLblPadre.Text
            End If
            If txtLblPadreProduzione.Text <> Manager.CFGManager.lblArticoloPadreProduzione Then
                Manager.CFGManager.lblArticoloPadreProduzione = txtLblPadreProduzione.Text
            End If
            If txtLblNote3.Text <> Manager.CFGManager.LblNote3 Then
                Manager.CFGManager.LblNote3 = txtLblNote3.Text
            End If
            If txtlblBarcodeEANPrintPDF.Text <> Manager.CFGManager.lblBarcodeEAN13 Then
                Manager.CFGManager.lblBarcodeEAN13 = txtlblBarcodeEANPrintPDF.Text
            End If
            If txtLblQta.Text <> Manager.CFGManager.lblQuantitaRiga Then
                Manager.CFGManager.lblQuantitaRiga = txtLblQta.Text
            End If
            If txtLblOrdine.Text <> Manager.CFGManager.lblOrdine Then
                Manager.CFGManager.lblOrdine = txtLblOrdine.Text
            End If
            If txtRagSocCostruttore.Text <> Manager.CFGManager.RagioneSocialeCostruttore Then
                Manager.CFGManager.RagioneSocialeCostruttore = txtRagSocCostruttore.Text
            End If
            If txtMadeIN.Text <> Manager.CFGManager.MadeIN Then
                Manager.CFGManager.MadeIN = txtMadeIN.Text
            End If
            If txtCodiceCE.Text <> Manager.CFGManager.CodiceCE Then
                Manager.CFGManager.CodiceCE = txtCodiceCE.Text
            End If
            If txtCaratteriPerSimboli.Text <> Manager.CFGManager.CaratteriPerSimboli Then
                Manager.CFGManager.CaratteriPerSimboli = txtCaratteriPerSimboli.Text
            End If
            If chkEsportaFilesModuli.Checked <> Manager.CFGManager.esportaFilesModuli Then
                Manager.CFGManager.esportaFilesModuli = chkEsportaFilesModuli.Checked
            End If
            If chkEsportaFilesAllegati.Checked <> Manager.CFGManager.esportaFilesAllegati Then
                Manager.CFGManager.esportaFilesAllegati = chkEsportaFilesAllegati.Checked
            End If

            ' Assigned with no change check and no guard on SelectedItem: with no selection in the
            ' combo, SelectedItem is Nothing, reading Value throws and control jumps to the Catch,
            ' so the XML document is not saved, although the properties assigned above keep their
            ' new values.
            Manager.CFGManager.TipoImportFileProduzione = CType(cmdTipoImportazioneFileProduzione.SelectedItem.Value, String)

            ' The two export checkboxes are applied in sequence, so the later one wins: with both
            ' checked TipoEsportazione ends as SCRIPTSQL, with only PDF checked it is PDF, and
            ' with neither checked it keeps its previous value.
            If chkEsportaPDF.Checked Then
                Manager.CFGManager.TipoEsportazione = "PDF"
            End If
            If chkEsportaScript.Checked Then
                Manager.CFGManager.TipoEsportazione = "SCRIPTSQL"
            End If

            If chkSegnalaArticoliStato1.Checked <> Manager.CFGManager.SegnalaArticoloInStatoDaControllare Then
                Manager.CFGManager.SegnalaArticoloInStatoDaControllare = chkSegnalaArticoliStato1.Checked
            End If
            If chkScriptEsportaRiepilogo.Checked <> Manager.CFGManager.AttivaScriptEsportaRiepilogo Then
                Manager.CFGManager.AttivaScriptEsportaRiepilogo = chkScriptEsportaRiepilogo.Checked
            End If
            If txtScriptEsportaRiepilogo.Text <> Manager.CFGManager.ScriptEsportaRiepilogo Then
                Manager.CFGManager.ScriptEsportaRiepilogo = txtScriptEsportaRiepilogo.Text
            End If
            If chkEseguiPostElaborazione.Checked <> Manager.CFGManager.EseguiPostElaborazione Then
                Manager.CFGManager.EseguiPostElaborazione = chkEseguiPostElaborazione.Checked
            End If
            If txtPostElaborazione.Text <> Manager.CFGManager.PostElaborazione Then
                Manager.CFGManager.PostElaborazione = txtPostElaborazione.Text
            End If
            If chkApriFileGenerati.Checked <> Manager.CFGManager.ApriFileGenerati Then
                Manager.CFGManager.ApriFileGenerati = chkApriFileGenerati.Checked
            End If
            If chkAbilitaModificaMatricola.Checked <> Manager.CFGManager.AbilitaModificaMatricola Then
                Manager.CFGManager.AbilitaModificaMatricola = chkAbilitaModificaMatricola.Checked
            End If
            If chkChiediDatiRiga.Checked <> Manager.CFGManager.ChiediDatiRiga Then
                Manager.CFGManager.ChiediDatiRiga = chkChiediDatiRiga.Checked
            End If
            If chkImportaProduzioneConAnagraficaCompleta.Checked <> Manager.CFGManager.ImportaProduzioneConAnagraficaCompleta Then
                Manager.CFGManager.ImportaProduzioneConAnagraficaCompleta = chkImportaProduzioneConAnagraficaCompleta.Checked
            End If
            If chkDebug.Checked <> Manager.CFGManager.Debug Then
                Manager.CFGManager.Debug = chkDebug.Checked
            End If
            If chkDividiPDF.Checked <> Manager.CFGManager.DividiFilePDF Then
                Manager.CFGManager.DividiFilePDF = chkDividiPDF.Checked
            End If
            ' The box's text is compared and assigned directly to NumeroMassimoPaginePerFile, with
            ' no numeric check in this method.
            If txtNumeroMassimoPaginePerFile.Text <> Manager.CFGManager.NumeroMassimoPaginePerFile Then
                Manager.CFGManager.NumeroMassimoPaginePerFile = txtNumeroMassimoPaginePerFile.Text
            End If
            If txtCampoChiaveArticoloPrintPDF.Text <> Manager.CFGManager.CampoChiaveArticoloPrintPDF Then
                Manager.CFGManager.CampoChiaveArticoloPrintPDF = txtCampoChiaveArticoloPrintPDF.Text
            End If
            ' Unlike its neighbours, this value is reassigned on every save, even when unchanged,
            ' so its setter always runs.
            Manager.CFGManager.ScriptEsportazione = txtScriptDiExport.Text

            If chkRichiediAvvisi.Checked <> Manager.CFGManager.RichiediAvvisi Then
                Manager.CFGManager.RichiediAvvisi = chkRichiediAvvisi.Checked
            End If

            If chkDebugStampaImmagineTest.Checked <> Manager.CFGManager.DebugStampaImmagineTest Then
                Manager.CFGManager.DebugStampaImmagineTest = chkDebugStampaImmagineTest.Checked
            End If

            If txtImmagineDebug.Text <> Manager.CFGManager.ImmagineDebug Then
                Manager.CFGManager.ImmagineDebug = txtImmagineDebug.Text
            End If
            
            ' Writes the document, with any edits from SalvaConnessione or SalvaElemento, back
            ' over the file it was loaded from; this also runs when neither XML-backed setting
            ' changed, and since PreserveWhitespace is left at its default of False, the file's
            ' layout may be reformatted.
            xmlDoc.Save(My.Application.Info.DirectoryPath & "\" & My.Application.Info.ProductName & ".exe.config")

            ' Reached only when the load, every assignment and the Save completed without
            ' throwing.
            frmMsgBox.MostraMessaggio("Impostazioni salvate con successo." & vbCrLf & _
                                      "Attenzione: per abilitare le modifiche è necessario riavviare il programma.", _
                                      frmMsgBox.tipoFinestra.Ok, _
                                      frmMsgBox.defaultposition.Si)
        Catch ex As Exception
            ' One handler covers every failure in the Try: a missing or malformed config file, an
            ' empty combo selection, an exception from a property setter or a failed Save all land
            ' here, are logged at Fatal level with the exception attached, and use the logger name
            ' frmImpostazioni.
            log4net.LogManager.GetLogger("frmImpostazioni").Fatal("Errore nella lettura dei dati da file di configurazione.", ex)

            ' The user sees the same localized resource message whatever the cause; the form is
            ' not closed here, so the edited values remain in the controls for another attempt.
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmImpostazioni_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
        End Try
    End Sub

End Class
