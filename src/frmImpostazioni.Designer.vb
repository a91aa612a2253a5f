<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImpostazioni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiImpostazioni As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiGenerali As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiGeneraliContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiAltro As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiAltroContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnSalva As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtArticoloManager As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduzioneManager As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtProduzioneConfig As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtConnessione As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLinguaBase As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCodStabilimento As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents uiFile As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiFileContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents txtFilesImportazione As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPathModuli As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPathAllegati As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPathPDF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtPathTXT As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtAllegatiPageHeight As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtAllegatiPageWidth As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtAllegatoManuale As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtAllegatoSchemaElettrico As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtLblAnno As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtLblLinea As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtLblModulo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtLblSettimana As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtLblStabilimento As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtLblKit As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtLblIDProduzione As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmdTipoImportazioneFileProduzione As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents grpScambio As System.Windows.Forms.GroupBox
    Friend WithEvents txtScambioFTPPassword As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtScambioFTPUtente As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtScambioFTPServer As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents grpAllegati As System.Windows.Forms.GroupBox
    Friend WithEvents txtFTPPassword As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFTPUser As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFTPPath As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkUtilizzaFTPScambioDati As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents cmdSelezionaFileAggiornamento As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtProceduraAggiornamentoEsterno As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkUtilizzaproceduraaggiornamentoesterno As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents dlgSelezionaFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtLblNote3 As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtLblPadre As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtLblPadreProduzione As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtPathImmagini As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtBaseUtil As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPrintAction As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents uiComportamenti As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComportamentiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents chkSegnalaArticoliStato1 As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEsportaRiepilogo As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEsportaFilesAllegati As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents txtScriptDiExport As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkEsportaScript As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents chkEsportaPDF As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents chkEsportaFilesModuli As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPathFileTxtArchivio As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkEliminaFileTxtDopoImport As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkVisualizzaSoloImportazioni As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkEsportaGestionale As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkImportaProduzione As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkScriptEsportaRiepilogo As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtScriptEsportaRiepilogo As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPathTMP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtlblBarcodeEANPrintPDF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtLblQta As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents UiGroupBox2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents chkEseguiPostElaborazione As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPostElaborazione As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtMadeIN As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtCodiceCE As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtRagSocCostruttore As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents cmbConfiguraManager As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtImportManager As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtLblOrdine As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtPathFont As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents chkApriFileGenerati As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtCaratteriPerSimboli As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents chkAbilitaModificaMatricola As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkChiediDatiRiga As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkImportaProduzioneConAnagraficaCompleta As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDebug As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtCampoChiaveArticoloPrintPDF As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtNumeroMassimoPaginePerFile As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkDividiPDF As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkDividiStampePerFornitore As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkRichiediAvvisi As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtComportamentoStabilimento As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents chkDebugStampaImmagineTest As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtImmagineDebug As Janus.Windows.GridEX.EditControls.EditBox
End Class
