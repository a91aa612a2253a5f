Partial Class frmImpostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem10 As Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem5 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem6 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem7 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem8 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        Dim UiComboBoxItem9 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem
        UiComboBoxItem10 = New Janus.Windows.EditControls.UIComboBoxItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImpostazioni))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiImpostazioni = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiGenerali = New Janus.Windows.UI.Dock.UIPanel
        Me.uiGeneraliContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.txtComportamentoStabilimento = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.chkDebug = New Janus.Windows.EditControls.UICheckBox
        Me.cmbConfiguraManager = New Janus.Windows.EditControls.UIComboBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.txtImportManager = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtPrintAction = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtBaseUtil = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtPathImmagini = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.cmdSelezionaFileAggiornamento = New Janus.Windows.EditControls.UIButton
        Me.txtProceduraAggiornamentoEsterno = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkUtilizzaproceduraaggiornamentoesterno = New Janus.Windows.EditControls.UICheckBox
        Me.cmdTipoImportazioneFileProduzione = New Janus.Windows.EditControls.UIComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtLinguaBase = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCodStabilimento = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtArticoloManager = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduzioneManager = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtProduzioneConfig = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtConnessione = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.uiFile = New Janus.Windows.UI.Dock.UIPanel
        Me.uiFileContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.txtImmagineDebug = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkDebugStampaImmagineTest = New Janus.Windows.EditControls.UICheckBox
        Me.txtPathFont = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtPathTMP = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.grpScambio = New System.Windows.Forms.GroupBox
        Me.chkUtilizzaFTPScambioDati = New Janus.Windows.EditControls.UICheckBox
        Me.txtScambioFTPPassword = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtScambioFTPUtente = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtScambioFTPServer = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.grpAllegati = New System.Windows.Forms.GroupBox
        Me.txtFTPPassword = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtFTPUser = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtFTPPath = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtFilesImportazione = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPathModuli = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPathAllegati = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPathPDF = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtPathTXT = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.uiAltro = New Janus.Windows.UI.Dock.UIPanel
        Me.uiAltroContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.txtCampoChiaveArticoloPrintPDF = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.txtCaratteriPerSimboli = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtLblOrdine = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtMadeIN = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtCodiceCE = New Janus.Windows.GridEX.EditControls.EditBox
        Me.txtRagSocCostruttore = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtLblQta = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtlblBarcodeEANPrintPDF = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtLblPadreProduzione = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtLblNote3 = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtLblPadre = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtLblKit = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtLblIDProduzione = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtAllegatiPageHeight = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtAllegatiPageWidth = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtAllegatoManuale = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtAllegatoSchemaElettrico = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtLblAnno = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtLblLinea = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtLblModulo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtLblSettimana = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtLblStabilimento = New Janus.Windows.GridEX.EditControls.EditBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.uiComportamenti = New Janus.Windows.UI.Dock.UIPanel
        Me.uiComportamentiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.chkRichiediAvvisi = New Janus.Windows.EditControls.UICheckBox
        Me.chkDividiStampePerFornitore = New Janus.Windows.EditControls.UICheckBox
        Me.txtNumeroMassimoPaginePerFile = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkDividiPDF = New Janus.Windows.EditControls.UICheckBox
        Me.chkImportaProduzioneConAnagraficaCompleta = New Janus.Windows.EditControls.UICheckBox
        Me.chkChiediDatiRiga = New Janus.Windows.EditControls.UICheckBox
        Me.chkAbilitaModificaMatricola = New Janus.Windows.EditControls.UICheckBox
        Me.UiGroupBox2 = New Janus.Windows.EditControls.UIGroupBox
        Me.chkApriFileGenerati = New Janus.Windows.EditControls.UICheckBox
        Me.chkEseguiPostElaborazione = New Janus.Windows.EditControls.UICheckBox
        Me.txtPostElaborazione = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkScriptEsportaRiepilogo = New Janus.Windows.EditControls.UICheckBox
        Me.txtScriptEsportaRiepilogo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkSegnalaArticoliStato1 = New Janus.Windows.EditControls.UICheckBox
        Me.chkEsportaRiepilogo = New Janus.Windows.EditControls.UICheckBox
        Me.chkEsportaFilesAllegati = New Janus.Windows.EditControls.UICheckBox
        Me.UiGroupBox1 = New Janus.Windows.EditControls.UIGroupBox
        Me.txtScriptDiExport = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkEsportaScript = New Janus.Windows.EditControls.UIRadioButton
        Me.chkEsportaPDF = New Janus.Windows.EditControls.UIRadioButton
        Me.chkEsportaFilesModuli = New Janus.Windows.EditControls.UICheckBox
        Me.txtPathFileTxtArchivio = New Janus.Windows.GridEX.EditControls.EditBox
        Me.chkEliminaFileTxtDopoImport = New Janus.Windows.EditControls.UICheckBox
        Me.chkVisualizzaSoloImportazioni = New Janus.Windows.EditControls.UICheckBox
        Me.chkEsportaGestionale = New Janus.Windows.EditControls.UICheckBox
        Me.chkImportaProduzione = New Janus.Windows.EditControls.UICheckBox
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.btnSalva = New Janus.Windows.EditControls.UIButton
        Me.btnEsci = New Janus.Windows.EditControls.UIButton
        Me.dlgSelezionaFile = New System.Windows.Forms.OpenFileDialog
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        CType(Me.uiImpostazioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiImpostazioni.SuspendLayout()
        CType(Me.uiGenerali, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiGenerali.SuspendLayout()
        Me.uiGeneraliContainer.SuspendLayout()
        CType(Me.uiFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFile.SuspendLayout()
        Me.uiFileContainer.SuspendLayout()
        Me.grpScambio.SuspendLayout()
        Me.grpAllegati.SuspendLayout()
        CType(Me.uiAltro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiAltro.SuspendLayout()
        Me.uiAltroContainer.SuspendLayout()
        CType(Me.uiComportamenti, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComportamenti.SuspendLayout()
        Me.uiComportamentiContainer.SuspendLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox2.SuspendLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiGroupBox1.SuspendLayout()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiMain
        '
        Me.uiMain.Id = New System.Guid("27a90506-006a-40f9-b863-55d42672e83c")
        Me.uiMain.StaticGroup = True
        '
        'uiImpostazioni
        '
        Me.uiImpostazioni.Id = New System.Guid("7a3da5e2-b425-4540-8f66-ec065d16fc35")
        Me.uiImpostazioni.StaticGroup = True
        '
        'uiGenerali
        '
        Me.uiGenerali.Id = New System.Guid("9997efa8-1cc1-445b-88e4-840ae3285220")
        Me.uiImpostazioni.Panels.Add(Me.uiGenerali)
        '
        'uiFile
        '
        Me.uiFile.Id = New System.Guid("691ee7c0-f23b-4da0-af24-c25012ca0f2c")
        Me.uiImpostazioni.Panels.Add(Me.uiFile)
        '
        'uiAltro
        '
        Me.uiAltro.Id = New System.Guid("e60ed576-0730-4c51-8caf-a63b32267598")
        Me.uiImpostazioni.Panels.Add(Me.uiAltro)
        '
        'uiComportamenti
        '
        Me.uiComportamenti.Id = New System.Guid("63e2bcea-1964-4af3-8cef-071381ab92d4")
        Me.uiImpostazioni.Panels.Add(Me.uiComportamenti)
        Me.uiMain.Panels.Add(Me.uiImpostazioni)
        '
        'uiComandi
        '
        Me.uiComandi.Id = New System.Guid("3a4849ba-1b39-4cd1-945b-3abc5ff65044")
        Me.uiMain.Panels.Add(Me.uiComandi)
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("27a90506-006a-40f9-b863-55d42672e83c"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(858, 438), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("7a3da5e2-b425-4540-8f66-ec065d16fc35"), New System.Guid("27a90506-006a-40f9-b863-55d42672e83c"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, 394, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("9997efa8-1cc1-445b-88e4-840ae3285220"), New System.Guid("7a3da5e2-b425-4540-8f66-ec065d16fc35"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("691ee7c0-f23b-4da0-af24-c25012ca0f2c"), New System.Guid("7a3da5e2-b425-4540-8f66-ec065d16fc35"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e60ed576-0730-4c51-8caf-a63b32267598"), New System.Guid("7a3da5e2-b425-4540-8f66-ec065d16fc35"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("63e2bcea-1964-4af3-8cef-071381ab92d4"), New System.Guid("7a3da5e2-b425-4540-8f66-ec065d16fc35"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("3a4849ba-1b39-4cd1-945b-3abc5ff65044"), New System.Guid("27a90506-006a-40f9-b863-55d42672e83c"), 40, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("27a90506-006a-40f9-b863-55d42672e83c"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(110, 145), New System.Drawing.Size(200, 200), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("7a3da5e2-b425-4540-8f66-ec065d16fc35"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("9997efa8-1cc1-445b-88e4-840ae3285220"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("691ee7c0-f23b-4da0-af24-c25012ca0f2c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e60ed576-0730-4c51-8caf-a63b32267598"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("3a4849ba-1b39-4cd1-945b-3abc5ff65044"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("63e2bcea-1964-4af3-8cef-071381ab92d4"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Office2007"
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        Me.VisualStyleManager1.DefaultColorScheme = "Office2007"
        '
        'uiMain
        '
        Me.uiMain.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.AllowResize = Janus.Windows.UI.InheritableBoolean.[True]
        Me.uiMain.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.FloatingLocation = New System.Drawing.Point(110, 145)
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.Name = "uiMain"
        '
        'uiImpostazioni
        '
        Me.uiImpostazioni.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiImpostazioni.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiImpostazioni.AllowResize = Janus.Windows.UI.InheritableBoolean.[True]
        Me.uiImpostazioni.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiImpostazioni.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tab
        resources.ApplyResources(Me.uiImpostazioni, "uiImpostazioni")
        Me.uiImpostazioni.Name = "uiImpostazioni"
        Me.uiImpostazioni.SelectedPanel = Me.uiGenerali
        Me.uiImpostazioni.TabAlignment = Janus.Windows.UI.Dock.TabAlignment.Top
        Me.uiImpostazioni.TabDisplay = Janus.Windows.UI.Dock.TabDisplayMode.ImageAndText
        '
        'uiGenerali
        '
        Me.uiGenerali.InnerContainer = Me.uiGeneraliContainer
        resources.ApplyResources(Me.uiGenerali, "uiGenerali")
        Me.uiGenerali.Name = "uiGenerali"
        '
        'uiGeneraliContainer
        '
        Me.uiGeneraliContainer.Controls.Add(Me.txtComportamentoStabilimento)
        Me.uiGeneraliContainer.Controls.Add(Me.Label48)
        Me.uiGeneraliContainer.Controls.Add(Me.chkDebug)
        Me.uiGeneraliContainer.Controls.Add(Me.cmbConfiguraManager)
        Me.uiGeneraliContainer.Controls.Add(Me.Label43)
        Me.uiGeneraliContainer.Controls.Add(Me.txtImportManager)
        Me.uiGeneraliContainer.Controls.Add(Me.Label42)
        Me.uiGeneraliContainer.Controls.Add(Me.txtPrintAction)
        Me.uiGeneraliContainer.Controls.Add(Me.Label35)
        Me.uiGeneraliContainer.Controls.Add(Me.txtBaseUtil)
        Me.uiGeneraliContainer.Controls.Add(Me.Label34)
        Me.uiGeneraliContainer.Controls.Add(Me.txtPathImmagini)
        Me.uiGeneraliContainer.Controls.Add(Me.Label33)
        Me.uiGeneraliContainer.Controls.Add(Me.cmdSelezionaFileAggiornamento)
        Me.uiGeneraliContainer.Controls.Add(Me.txtProceduraAggiornamentoEsterno)
        Me.uiGeneraliContainer.Controls.Add(Me.chkUtilizzaproceduraaggiornamentoesterno)
        Me.uiGeneraliContainer.Controls.Add(Me.cmdTipoImportazioneFileProduzione)
        Me.uiGeneraliContainer.Controls.Add(Me.Label26)
        Me.uiGeneraliContainer.Controls.Add(Me.txtLinguaBase)
        Me.uiGeneraliContainer.Controls.Add(Me.txtCodStabilimento)
        Me.uiGeneraliContainer.Controls.Add(Me.txtArticoloManager)
        Me.uiGeneraliContainer.Controls.Add(Me.txtProduzioneManager)
        Me.uiGeneraliContainer.Controls.Add(Me.txtProduzioneConfig)
        Me.uiGeneraliContainer.Controls.Add(Me.txtConnessione)
        Me.uiGeneraliContainer.Controls.Add(Me.Label6)
        Me.uiGeneraliContainer.Controls.Add(Me.Label5)
        Me.uiGeneraliContainer.Controls.Add(Me.Label4)
        Me.uiGeneraliContainer.Controls.Add(Me.Label3)
        Me.uiGeneraliContainer.Controls.Add(Me.Label2)
        Me.uiGeneraliContainer.Controls.Add(Me.Label1)
        resources.ApplyResources(Me.uiGeneraliContainer, "uiGeneraliContainer")
        Me.uiGeneraliContainer.Name = "uiGeneraliContainer"
        '
        'txtComportamentoStabilimento
        '
        resources.ApplyResources(Me.txtComportamentoStabilimento, "txtComportamentoStabilimento")
        Me.txtComportamentoStabilimento.Name = "txtComportamentoStabilimento"
        '
        'Label48
        '
        resources.ApplyResources(Me.Label48, "Label48")
        Me.Label48.Name = "Label48"
        '
        'chkDebug
        '
        resources.ApplyResources(Me.chkDebug, "chkDebug")
        Me.chkDebug.Name = "chkDebug"
        '
        'cmbConfiguraManager
        '
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem1, "UiComboBoxItem1")
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem2, "UiComboBoxItem2")
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem3, "UiComboBoxItem3")
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem4, "UiComboBoxItem4")
        UiComboBoxItem5.FormatStyle.Alpha = 0
        UiComboBoxItem5.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem5, "UiComboBoxItem5")
        UiComboBoxItem6.FormatStyle.Alpha = 0
        UiComboBoxItem6.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem6, "UiComboBoxItem6")
        Me.cmbConfiguraManager.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2, UiComboBoxItem3, UiComboBoxItem4, UiComboBoxItem5, UiComboBoxItem6})
        resources.ApplyResources(Me.cmbConfiguraManager, "cmbConfiguraManager")
        Me.cmbConfiguraManager.Name = "cmbConfiguraManager"
        '
        'Label43
        '
        resources.ApplyResources(Me.Label43, "Label43")
        Me.Label43.Name = "Label43"
        '
        'txtImportManager
        '
        resources.ApplyResources(Me.txtImportManager, "txtImportManager")
        Me.txtImportManager.Name = "txtImportManager"
        '
        'Label42
        '
        resources.ApplyResources(Me.Label42, "Label42")
        Me.Label42.Name = "Label42"
        '
        'txtPrintAction
        '
        resources.ApplyResources(Me.txtPrintAction, "txtPrintAction")
        Me.txtPrintAction.Name = "txtPrintAction"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.Name = "Label35"
        '
        'txtBaseUtil
        '
        resources.ApplyResources(Me.txtBaseUtil, "txtBaseUtil")
        Me.txtBaseUtil.Name = "txtBaseUtil"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.Name = "Label34"
        '
        'txtPathImmagini
        '
        resources.ApplyResources(Me.txtPathImmagini, "txtPathImmagini")
        Me.txtPathImmagini.Name = "txtPathImmagini"
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.Name = "Label33"
        '
        'cmdSelezionaFileAggiornamento
        '
        resources.ApplyResources(Me.cmdSelezionaFileAggiornamento, "cmdSelezionaFileAggiornamento")
        Me.cmdSelezionaFileAggiornamento.Name = "cmdSelezionaFileAggiornamento"
        '
        'txtProceduraAggiornamentoEsterno
        '
        resources.ApplyResources(Me.txtProceduraAggiornamentoEsterno, "txtProceduraAggiornamentoEsterno")
        Me.txtProceduraAggiornamentoEsterno.Name = "txtProceduraAggiornamentoEsterno"
        '
        'chkUtilizzaproceduraaggiornamentoesterno
        '
        resources.ApplyResources(Me.chkUtilizzaproceduraaggiornamentoesterno, "chkUtilizzaproceduraaggiornamentoesterno")
        Me.chkUtilizzaproceduraaggiornamentoesterno.Name = "chkUtilizzaproceduraaggiornamentoesterno"
        '
        'cmdTipoImportazioneFileProduzione
        '
        UiComboBoxItem7.FormatStyle.Alpha = 0
        UiComboBoxItem7.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem7, "UiComboBoxItem7")
        UiComboBoxItem8.FormatStyle.Alpha = 0
        UiComboBoxItem8.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem8, "UiComboBoxItem8")
        UiComboBoxItem9.FormatStyle.Alpha = 0
        UiComboBoxItem9.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem9, "UiComboBoxItem9")
        UiComboBoxItem10.FormatStyle.Alpha = 0
        UiComboBoxItem10.IsSeparator = False
        resources.ApplyResources(UiComboBoxItem10, "UiComboBoxItem10")
        Me.cmdTipoImportazioneFileProduzione.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem7, UiComboBoxItem8, UiComboBoxItem9, UiComboBoxItem10})
        resources.ApplyResources(Me.cmdTipoImportazioneFileProduzione, "cmdTipoImportazioneFileProduzione")
        Me.cmdTipoImportazioneFileProduzione.Name = "cmdTipoImportazioneFileProduzione"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.Name = "Label26"
        '
        'txtLinguaBase
        '
        resources.ApplyResources(Me.txtLinguaBase, "txtLinguaBase")
        Me.txtLinguaBase.Name = "txtLinguaBase"
        '
        'txtCodStabilimento
        '
        resources.ApplyResources(Me.txtCodStabilimento, "txtCodStabilimento")
        Me.txtCodStabilimento.Name = "txtCodStabilimento"
        '
        'txtArticoloManager
        '
        resources.ApplyResources(Me.txtArticoloManager, "txtArticoloManager")
        Me.txtArticoloManager.Name = "txtArticoloManager"
        '
        'txtProduzioneManager
        '
        resources.ApplyResources(Me.txtProduzioneManager, "txtProduzioneManager")
        Me.txtProduzioneManager.Name = "txtProduzioneManager"
        '
        'txtProduzioneConfig
        '
        resources.ApplyResources(Me.txtProduzioneConfig, "txtProduzioneConfig")
        Me.txtProduzioneConfig.Name = "txtProduzioneConfig"
        '
        'txtConnessione
        '
        resources.ApplyResources(Me.txtConnessione, "txtConnessione")
        Me.txtConnessione.Name = "txtConnessione"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'uiFile
        '
        Me.uiFile.InnerContainer = Me.uiFileContainer
        resources.ApplyResources(Me.uiFile, "uiFile")
        Me.uiFile.Name = "uiFile"
        '
        'uiFileContainer
        '
        Me.uiFileContainer.Controls.Add(Me.txtImmagineDebug)
        Me.uiFileContainer.Controls.Add(Me.chkDebugStampaImmagineTest)
        Me.uiFileContainer.Controls.Add(Me.txtPathFont)
        Me.uiFileContainer.Controls.Add(Me.Label45)
        Me.uiFileContainer.Controls.Add(Me.txtPathTMP)
        Me.uiFileContainer.Controls.Add(Me.Label36)
        Me.uiFileContainer.Controls.Add(Me.grpScambio)
        Me.uiFileContainer.Controls.Add(Me.grpAllegati)
        Me.uiFileContainer.Controls.Add(Me.txtFilesImportazione)
        Me.uiFileContainer.Controls.Add(Me.Label11)
        Me.uiFileContainer.Controls.Add(Me.txtPathModuli)
        Me.uiFileContainer.Controls.Add(Me.Label10)
        Me.uiFileContainer.Controls.Add(Me.txtPathAllegati)
        Me.uiFileContainer.Controls.Add(Me.Label9)
        Me.uiFileContainer.Controls.Add(Me.txtPathPDF)
        Me.uiFileContainer.Controls.Add(Me.Label8)
        Me.uiFileContainer.Controls.Add(Me.txtPathTXT)
        Me.uiFileContainer.Controls.Add(Me.Label7)
        resources.ApplyResources(Me.uiFileContainer, "uiFileContainer")
        Me.uiFileContainer.Name = "uiFileContainer"
        '
        'txtImmagineDebug
        '
        resources.ApplyResources(Me.txtImmagineDebug, "txtImmagineDebug")
        Me.txtImmagineDebug.Name = "txtImmagineDebug"
        '
        'chkDebugStampaImmagineTest
        '
        resources.ApplyResources(Me.chkDebugStampaImmagineTest, "chkDebugStampaImmagineTest")
        Me.chkDebugStampaImmagineTest.Name = "chkDebugStampaImmagineTest"
        '
        'txtPathFont
        '
        resources.ApplyResources(Me.txtPathFont, "txtPathFont")
        Me.txtPathFont.Name = "txtPathFont"
        '
        'Label45
        '
        resources.ApplyResources(Me.Label45, "Label45")
        Me.Label45.Name = "Label45"
        '
        'txtPathTMP
        '
        resources.ApplyResources(Me.txtPathTMP, "txtPathTMP")
        Me.txtPathTMP.Name = "txtPathTMP"
        '
        'Label36
        '
        resources.ApplyResources(Me.Label36, "Label36")
        Me.Label36.Name = "Label36"
        '
        'grpScambio
        '
        Me.grpScambio.Controls.Add(Me.chkUtilizzaFTPScambioDati)
        Me.grpScambio.Controls.Add(Me.txtScambioFTPPassword)
        Me.grpScambio.Controls.Add(Me.Label27)
        Me.grpScambio.Controls.Add(Me.txtScambioFTPUtente)
        Me.grpScambio.Controls.Add(Me.Label28)
        Me.grpScambio.Controls.Add(Me.txtScambioFTPServer)
        Me.grpScambio.Controls.Add(Me.Label29)
        resources.ApplyResources(Me.grpScambio, "grpScambio")
        Me.grpScambio.Name = "grpScambio"
        Me.grpScambio.TabStop = False
        '
        'chkUtilizzaFTPScambioDati
        '
        Me.chkUtilizzaFTPScambioDati.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        resources.ApplyResources(Me.chkUtilizzaFTPScambioDati, "chkUtilizzaFTPScambioDati")
        Me.chkUtilizzaFTPScambioDati.Name = "chkUtilizzaFTPScambioDati"
        '
        'txtScambioFTPPassword
        '
        resources.ApplyResources(Me.txtScambioFTPPassword, "txtScambioFTPPassword")
        Me.txtScambioFTPPassword.Name = "txtScambioFTPPassword"
        Me.txtScambioFTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.Name = "Label27"
        '
        'txtScambioFTPUtente
        '
        resources.ApplyResources(Me.txtScambioFTPUtente, "txtScambioFTPUtente")
        Me.txtScambioFTPUtente.Name = "txtScambioFTPUtente"
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.Name = "Label28"
        '
        'txtScambioFTPServer
        '
        resources.ApplyResources(Me.txtScambioFTPServer, "txtScambioFTPServer")
        Me.txtScambioFTPServer.Name = "txtScambioFTPServer"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.Name = "Label29"
        '
        'grpAllegati
        '
        Me.grpAllegati.Controls.Add(Me.txtFTPPassword)
        Me.grpAllegati.Controls.Add(Me.Label14)
        Me.grpAllegati.Controls.Add(Me.txtFTPUser)
        Me.grpAllegati.Controls.Add(Me.Label13)
        Me.grpAllegati.Controls.Add(Me.txtFTPPath)
        Me.grpAllegati.Controls.Add(Me.Label12)
        resources.ApplyResources(Me.grpAllegati, "grpAllegati")
        Me.grpAllegati.Name = "grpAllegati"
        Me.grpAllegati.TabStop = False
        '
        'txtFTPPassword
        '
        resources.ApplyResources(Me.txtFTPPassword, "txtFTPPassword")
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'txtFTPUser
        '
        resources.ApplyResources(Me.txtFTPUser, "txtFTPUser")
        Me.txtFTPUser.Name = "txtFTPUser"
        '
        'Label13
        '
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'txtFTPPath
        '
        resources.ApplyResources(Me.txtFTPPath, "txtFTPPath")
        Me.txtFTPPath.Name = "txtFTPPath"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'txtFilesImportazione
        '
        resources.ApplyResources(Me.txtFilesImportazione, "txtFilesImportazione")
        Me.txtFilesImportazione.Name = "txtFilesImportazione"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'txtPathModuli
        '
        resources.ApplyResources(Me.txtPathModuli, "txtPathModuli")
        Me.txtPathModuli.Name = "txtPathModuli"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtPathAllegati
        '
        resources.ApplyResources(Me.txtPathAllegati, "txtPathAllegati")
        Me.txtPathAllegati.Name = "txtPathAllegati"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'txtPathPDF
        '
        resources.ApplyResources(Me.txtPathPDF, "txtPathPDF")
        Me.txtPathPDF.Name = "txtPathPDF"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtPathTXT
        '
        resources.ApplyResources(Me.txtPathTXT, "txtPathTXT")
        Me.txtPathTXT.Name = "txtPathTXT"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'uiAltro
        '
        Me.uiAltro.InnerContainer = Me.uiAltroContainer
        resources.ApplyResources(Me.uiAltro, "uiAltro")
        Me.uiAltro.Name = "uiAltro"
        '
        'uiAltroContainer
        '
        Me.uiAltroContainer.Controls.Add(Me.txtCampoChiaveArticoloPrintPDF)
        Me.uiAltroContainer.Controls.Add(Me.Label47)
        Me.uiAltroContainer.Controls.Add(Me.txtCaratteriPerSimboli)
        Me.uiAltroContainer.Controls.Add(Me.Label46)
        Me.uiAltroContainer.Controls.Add(Me.txtLblOrdine)
        Me.uiAltroContainer.Controls.Add(Me.Label44)
        Me.uiAltroContainer.Controls.Add(Me.txtMadeIN)
        Me.uiAltroContainer.Controls.Add(Me.txtCodiceCE)
        Me.uiAltroContainer.Controls.Add(Me.txtRagSocCostruttore)
        Me.uiAltroContainer.Controls.Add(Me.Label41)
        Me.uiAltroContainer.Controls.Add(Me.Label40)
        Me.uiAltroContainer.Controls.Add(Me.Label39)
        Me.uiAltroContainer.Controls.Add(Me.txtLblQta)
        Me.uiAltroContainer.Controls.Add(Me.Label38)
        Me.uiAltroContainer.Controls.Add(Me.txtlblBarcodeEANPrintPDF)
        Me.uiAltroContainer.Controls.Add(Me.Label37)
        Me.uiAltroContainer.Controls.Add(Me.txtLblPadreProduzione)
        Me.uiAltroContainer.Controls.Add(Me.Label32)
        Me.uiAltroContainer.Controls.Add(Me.txtLblNote3)
        Me.uiAltroContainer.Controls.Add(Me.Label30)
        Me.uiAltroContainer.Controls.Add(Me.txtLblPadre)
        Me.uiAltroContainer.Controls.Add(Me.Label31)
        Me.uiAltroContainer.Controls.Add(Me.txtLblKit)
        Me.uiAltroContainer.Controls.Add(Me.Label24)
        Me.uiAltroContainer.Controls.Add(Me.txtLblIDProduzione)
        Me.uiAltroContainer.Controls.Add(Me.Label25)
        Me.uiAltroContainer.Controls.Add(Me.txtAllegatiPageHeight)
        Me.uiAltroContainer.Controls.Add(Me.Label23)
        Me.uiAltroContainer.Controls.Add(Me.txtAllegatiPageWidth)
        Me.uiAltroContainer.Controls.Add(Me.Label22)
        Me.uiAltroContainer.Controls.Add(Me.txtAllegatoManuale)
        Me.uiAltroContainer.Controls.Add(Me.Label21)
        Me.uiAltroContainer.Controls.Add(Me.txtAllegatoSchemaElettrico)
        Me.uiAltroContainer.Controls.Add(Me.Label20)
        Me.uiAltroContainer.Controls.Add(Me.txtLblAnno)
        Me.uiAltroContainer.Controls.Add(Me.Label19)
        Me.uiAltroContainer.Controls.Add(Me.txtLblLinea)
        Me.uiAltroContainer.Controls.Add(Me.Label18)
        Me.uiAltroContainer.Controls.Add(Me.txtLblModulo)
        Me.uiAltroContainer.Controls.Add(Me.Label17)
        Me.uiAltroContainer.Controls.Add(Me.txtLblSettimana)
        Me.uiAltroContainer.Controls.Add(Me.Label16)
        Me.uiAltroContainer.Controls.Add(Me.txtLblStabilimento)
        Me.uiAltroContainer.Controls.Add(Me.Label15)
        resources.ApplyResources(Me.uiAltroContainer, "uiAltroContainer")
        Me.uiAltroContainer.Name = "uiAltroContainer"
        '
        'txtCampoChiaveArticoloPrintPDF
        '
        resources.ApplyResources(Me.txtCampoChiaveArticoloPrintPDF, "txtCampoChiaveArticoloPrintPDF")
        Me.txtCampoChiaveArticoloPrintPDF.Name = "txtCampoChiaveArticoloPrintPDF"
        '
        'Label47
        '
        resources.ApplyResources(Me.Label47, "Label47")
        Me.Label47.Name = "Label47"
        '
        'txtCaratteriPerSimboli
        '
        resources.ApplyResources(Me.txtCaratteriPerSimboli, "txtCaratteriPerSimboli")
        Me.txtCaratteriPerSimboli.Name = "txtCaratteriPerSimboli"
        '
        'Label46
        '
        resources.ApplyResources(Me.Label46, "Label46")
        Me.Label46.Name = "Label46"
        '
        'txtLblOrdine
        '
        resources.ApplyResources(Me.txtLblOrdine, "txtLblOrdine")
        Me.txtLblOrdine.Name = "txtLblOrdine"
        '
        'Label44
        '
        resources.ApplyResources(Me.Label44, "Label44")
        Me.Label44.Name = "Label44"
        '
        'txtMadeIN
        '
        resources.ApplyResources(Me.txtMadeIN, "txtMadeIN")
        Me.txtMadeIN.Name = "txtMadeIN"
        '
        'txtCodiceCE
        '
        resources.ApplyResources(Me.txtCodiceCE, "txtCodiceCE")
        Me.txtCodiceCE.Name = "txtCodiceCE"
        '
        'txtRagSocCostruttore
        '
        resources.ApplyResources(Me.txtRagSocCostruttore, "txtRagSocCostruttore")
        Me.txtRagSocCostruttore.Name = "txtRagSocCostruttore"
        '
        'Label41
        '
        resources.ApplyResources(Me.Label41, "Label41")
        Me.Label41.Name = "Label41"
        '
        'Label40
        '
        resources.ApplyResources(Me.Label40, "Label40")
        Me.Label40.Name = "Label40"
        '
        'Label39
        '
        resources.ApplyResources(Me.Label39, "Label39")
        Me.Label39.Name = "Label39"
        '
        'txtLblQta
        '
        resources.ApplyResources(Me.txtLblQta, "txtLblQta")
        Me.txtLblQta.Name = "txtLblQta"
        '
        'Label38
        '
        resources.ApplyResources(Me.Label38, "Label38")
        Me.Label38.Name = "Label38"
        '
        'txtlblBarcodeEANPrintPDF
        '
        resources.ApplyResources(Me.txtlblBarcodeEANPrintPDF, "txtlblBarcodeEANPrintPDF")
        Me.txtlblBarcodeEANPrintPDF.Name = "txtlblBarcodeEANPrintPDF"
        '
        'Label37
        '
        resources.ApplyResources(Me.Label37, "Label37")
        Me.Label37.Name = "Label37"
        '
        'txtLblPadreProduzione
        '
        resources.ApplyResources(Me.txtLblPadreProduzione, "txtLblPadreProduzione")
        Me.txtLblPadreProduzione.Name = "txtLblPadreProduzione"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.Name = "Label32"
        '
        'txtLblNote3
        '
        resources.ApplyResources(Me.txtLblNote3, "txtLblNote3")
        Me.txtLblNote3.Name = "txtLblNote3"
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.Name = "Label30"
        '
        'txtLblPadre
        '
        resources.ApplyResources(Me.txtLblPadre, "txtLblPadre")
        Me.txtLblPadre.Name = "txtLblPadre"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.Name = "Label31"
        '
        'txtLblKit
        '
        resources.ApplyResources(Me.txtLblKit, "txtLblKit")
        Me.txtLblKit.Name = "txtLblKit"
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtLblIDProduzione
        '
        resources.ApplyResources(Me.txtLblIDProduzione, "txtLblIDProduzione")
        Me.txtLblIDProduzione.Name = "txtLblIDProduzione"
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.Name = "Label25"
        '
        'txtAllegatiPageHeight
        '
        resources.ApplyResources(Me.txtAllegatiPageHeight, "txtAllegatiPageHeight")
        Me.txtAllegatiPageHeight.Name = "txtAllegatiPageHeight"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.Name = "Label23"
        '
        'txtAllegatiPageWidth
        '
        resources.ApplyResources(Me.txtAllegatiPageWidth, "txtAllegatiPageWidth")
        Me.txtAllegatiPageWidth.Name = "txtAllegatiPageWidth"
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'txtAllegatoManuale
        '
        resources.ApplyResources(Me.txtAllegatoManuale, "txtAllegatoManuale")
        Me.txtAllegatoManuale.Name = "txtAllegatoManuale"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtAllegatoSchemaElettrico
        '
        resources.ApplyResources(Me.txtAllegatoSchemaElettrico, "txtAllegatoSchemaElettrico")
        Me.txtAllegatoSchemaElettrico.Name = "txtAllegatoSchemaElettrico"
        Me.txtAllegatoSchemaElettrico.VisualStyleManager = Me.VisualStyleManager1
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'txtLblAnno
        '
        resources.ApplyResources(Me.txtLblAnno, "txtLblAnno")
        Me.txtLblAnno.Name = "txtLblAnno"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'txtLblLinea
        '
        resources.ApplyResources(Me.txtLblLinea, "txtLblLinea")
        Me.txtLblLinea.Name = "txtLblLinea"
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'txtLblModulo
        '
        resources.ApplyResources(Me.txtLblModulo, "txtLblModulo")
        Me.txtLblModulo.Name = "txtLblModulo"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.Name = "Label17"
        '
        'txtLblSettimana
        '
        resources.ApplyResources(Me.txtLblSettimana, "txtLblSettimana")
        Me.txtLblSettimana.Name = "txtLblSettimana"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'txtLblStabilimento
        '
        resources.ApplyResources(Me.txtLblStabilimento, "txtLblStabilimento")
        Me.txtLblStabilimento.Name = "txtLblStabilimento"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'uiComportamenti
        '
        Me.uiComportamenti.InnerContainer = Me.uiComportamentiContainer
        resources.ApplyResources(Me.uiComportamenti, "uiComportamenti")
        Me.uiComportamenti.Name = "uiComportamenti"
        '
        'uiComportamentiContainer
        '
        Me.uiComportamentiContainer.Controls.Add(Me.chkRichiediAvvisi)
        Me.uiComportamentiContainer.Controls.Add(Me.chkDividiStampePerFornitore)
        Me.uiComportamentiContainer.Controls.Add(Me.txtNumeroMassimoPaginePerFile)
        Me.uiComportamentiContainer.Controls.Add(Me.chkDividiPDF)
        Me.uiComportamentiContainer.Controls.Add(Me.chkImportaProduzioneConAnagraficaCompleta)
        Me.uiComportamentiContainer.Controls.Add(Me.chkChiediDatiRiga)
        Me.uiComportamentiContainer.Controls.Add(Me.chkAbilitaModificaMatricola)
        Me.uiComportamentiContainer.Controls.Add(Me.UiGroupBox2)
        Me.uiComportamentiContainer.Controls.Add(Me.chkScriptEsportaRiepilogo)
        Me.uiComportamentiContainer.Controls.Add(Me.txtScriptEsportaRiepilogo)
        Me.uiComportamentiContainer.Controls.Add(Me.chkSegnalaArticoliStato1)
        Me.uiComportamentiContainer.Controls.Add(Me.chkEsportaRiepilogo)
        Me.uiComportamentiContainer.Controls.Add(Me.chkEsportaFilesAllegati)
        Me.uiComportamentiContainer.Controls.Add(Me.UiGroupBox1)
        Me.uiComportamentiContainer.Controls.Add(Me.chkEsportaFilesModuli)
        Me.uiComportamentiContainer.Controls.Add(Me.txtPathFileTxtArchivio)
        Me.uiComportamentiContainer.Controls.Add(Me.chkEliminaFileTxtDopoImport)
        Me.uiComportamentiContainer.Controls.Add(Me.chkVisualizzaSoloImportazioni)
        Me.uiComportamentiContainer.Controls.Add(Me.chkEsportaGestionale)
        Me.uiComportamentiContainer.Controls.Add(Me.chkImportaProduzione)
        resources.ApplyResources(Me.uiComportamentiContainer, "uiComportamentiContainer")
        Me.uiComportamentiContainer.Name = "uiComportamentiContainer"
        '
        'chkRichiediAvvisi
        '
        resources.ApplyResources(Me.chkRichiediAvvisi, "chkRichiediAvvisi")
        Me.chkRichiediAvvisi.Name = "chkRichiediAvvisi"
        '
        'chkDividiStampePerFornitore
        '
        resources.ApplyResources(Me.chkDividiStampePerFornitore, "chkDividiStampePerFornitore")
        Me.chkDividiStampePerFornitore.Name = "chkDividiStampePerFornitore"
        '
        'txtNumeroMassimoPaginePerFile
        '
        resources.ApplyResources(Me.txtNumeroMassimoPaginePerFile, "txtNumeroMassimoPaginePerFile")
        Me.txtNumeroMassimoPaginePerFile.Name = "txtNumeroMassimoPaginePerFile"
        '
        'chkDividiPDF
        '
        resources.ApplyResources(Me.chkDividiPDF, "chkDividiPDF")
        Me.chkDividiPDF.Name = "chkDividiPDF"
        '
        'chkImportaProduzioneConAnagraficaCompleta
        '
        resources.ApplyResources(Me.chkImportaProduzioneConAnagraficaCompleta, "chkImportaProduzioneConAnagraficaCompleta")
        Me.chkImportaProduzioneConAnagraficaCompleta.Name = "chkImportaProduzioneConAnagraficaCompleta"
        '
        'chkChiediDatiRiga
        '
        resources.ApplyResources(Me.chkChiediDatiRiga, "chkChiediDatiRiga")
        Me.chkChiediDatiRiga.Name = "chkChiediDatiRiga"
        '
        'chkAbilitaModificaMatricola
        '
        resources.ApplyResources(Me.chkAbilitaModificaMatricola, "chkAbilitaModificaMatricola")
        Me.chkAbilitaModificaMatricola.Name = "chkAbilitaModificaMatricola"
        '
        'UiGroupBox2
        '
        Me.UiGroupBox2.Controls.Add(Me.chkApriFileGenerati)
        Me.UiGroupBox2.Controls.Add(Me.chkEseguiPostElaborazione)
        Me.UiGroupBox2.Controls.Add(Me.txtPostElaborazione)
        resources.ApplyResources(Me.UiGroupBox2, "UiGroupBox2")
        Me.UiGroupBox2.Name = "UiGroupBox2"
        Me.UiGroupBox2.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        Me.UiGroupBox2.VisualStyleManager = Me.VisualStyleManager1
        '
        'chkApriFileGenerati
        '
        resources.ApplyResources(Me.chkApriFileGenerati, "chkApriFileGenerati")
        Me.chkApriFileGenerati.Name = "chkApriFileGenerati"
        '
        'chkEseguiPostElaborazione
        '
        resources.ApplyResources(Me.chkEseguiPostElaborazione, "chkEseguiPostElaborazione")
        Me.chkEseguiPostElaborazione.Name = "chkEseguiPostElaborazione"
        '
        'txtPostElaborazione
        '
        resources.ApplyResources(Me.txtPostElaborazione, "txtPostElaborazione")
        Me.txtPostElaborazione.Name = "txtPostElaborazione"
        '
        'chkScriptEsportaRiepilogo
        '
        resources.ApplyResources(Me.chkScriptEsportaRiepilogo, "chkScriptEsportaRiepilogo")
        Me.chkScriptEsportaRiepilogo.Name = "chkScriptEsportaRiepilogo"
        '
        'txtScriptEsportaRiepilogo
        '
        resources.ApplyResources(Me.txtScriptEsportaRiepilogo, "txtScriptEsportaRiepilogo")
        Me.txtScriptEsportaRiepilogo.Name = "txtScriptEsportaRiepilogo"
        '
        'chkSegnalaArticoliStato1
        '
        resources.ApplyResources(Me.chkSegnalaArticoliStato1, "chkSegnalaArticoliStato1")
        Me.chkSegnalaArticoliStato1.Name = "chkSegnalaArticoliStato1"
        '
        'chkEsportaRiepilogo
        '
        resources.ApplyResources(Me.chkEsportaRiepilogo, "chkEsportaRiepilogo")
        Me.chkEsportaRiepilogo.Name = "chkEsportaRiepilogo"
        '
        'chkEsportaFilesAllegati
        '
        resources.ApplyResources(Me.chkEsportaFilesAllegati, "chkEsportaFilesAllegati")
        Me.chkEsportaFilesAllegati.Name = "chkEsportaFilesAllegati"
        '
        'UiGroupBox1
        '
        Me.UiGroupBox1.Controls.Add(Me.txtScriptDiExport)
        Me.UiGroupBox1.Controls.Add(Me.chkEsportaScript)
        Me.UiGroupBox1.Controls.Add(Me.chkEsportaPDF)
        resources.ApplyResources(Me.UiGroupBox1, "UiGroupBox1")
        Me.UiGroupBox1.Name = "UiGroupBox1"
        Me.UiGroupBox1.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2007
        Me.UiGroupBox1.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtScriptDiExport
        '
        resources.ApplyResources(Me.txtScriptDiExport, "txtScriptDiExport")
        Me.txtScriptDiExport.Name = "txtScriptDiExport"
        '
        'chkEsportaScript
        '
        resources.ApplyResources(Me.chkEsportaScript, "chkEsportaScript")
        Me.chkEsportaScript.Name = "chkEsportaScript"
        '
        'chkEsportaPDF
        '
        Me.chkEsportaPDF.Checked = True
        resources.ApplyResources(Me.chkEsportaPDF, "chkEsportaPDF")
        Me.chkEsportaPDF.Name = "chkEsportaPDF"
        Me.chkEsportaPDF.TabStop = True
        '
        'chkEsportaFilesModuli
        '
        resources.ApplyResources(Me.chkEsportaFilesModuli, "chkEsportaFilesModuli")
        Me.chkEsportaFilesModuli.Name = "chkEsportaFilesModuli"
        '
        'txtPathFileTxtArchivio
        '
        resources.ApplyResources(Me.txtPathFileTxtArchivio, "txtPathFileTxtArchivio")
        Me.txtPathFileTxtArchivio.Name = "txtPathFileTxtArchivio"
        '
        'chkEliminaFileTxtDopoImport
        '
        resources.ApplyResources(Me.chkEliminaFileTxtDopoImport, "chkEliminaFileTxtDopoImport")
        Me.chkEliminaFileTxtDopoImport.Name = "chkEliminaFileTxtDopoImport"
        '
        'chkVisualizzaSoloImportazioni
        '
        resources.ApplyResources(Me.chkVisualizzaSoloImportazioni, "chkVisualizzaSoloImportazioni")
        Me.chkVisualizzaSoloImportazioni.Name = "chkVisualizzaSoloImportazioni"
        '
        'chkEsportaGestionale
        '
        resources.ApplyResources(Me.chkEsportaGestionale, "chkEsportaGestionale")
        Me.chkEsportaGestionale.Name = "chkEsportaGestionale"
        '
        'chkImportaProduzione
        '
        resources.ApplyResources(Me.chkImportaProduzione, "chkImportaProduzione")
        Me.chkImportaProduzione.Name = "chkImportaProduzione"
        '
        'uiComandi
        '
        Me.uiComandi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.InnerContainer = Me.uiComandiContainer
        resources.ApplyResources(Me.uiComandi, "uiComandi")
        Me.uiComandi.Name = "uiComandi"
        '
        'uiComandiContainer
        '
        Me.uiComandiContainer.Controls.Add(Me.btnSalva)
        Me.uiComandiContainer.Controls.Add(Me.btnEsci)
        resources.ApplyResources(Me.uiComandiContainer, "uiComandiContainer")
        Me.uiComandiContainer.Name = "uiComandiContainer"
        '
        'btnSalva
        '
        resources.ApplyResources(Me.btnSalva, "btnSalva")
        Me.btnSalva.Image = Global.stickerManager.My.Resources.Resources.bottone_ok
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnEsci
        '
        resources.ApplyResources(Me.btnEsci, "btnEsci")
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmImpostazioni
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiMain)
        Me.Name = "frmImpostazioni"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        CType(Me.uiImpostazioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiImpostazioni.ResumeLayout(False)
        CType(Me.uiGenerali, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiGenerali.ResumeLayout(False)
        Me.uiGeneraliContainer.ResumeLayout(False)
        Me.uiGeneraliContainer.PerformLayout()
        CType(Me.uiFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFile.ResumeLayout(False)
        Me.uiFileContainer.ResumeLayout(False)
        Me.uiFileContainer.PerformLayout()
        Me.grpScambio.ResumeLayout(False)
        Me.grpScambio.PerformLayout()
        Me.grpAllegati.ResumeLayout(False)
        Me.grpAllegati.PerformLayout()
        CType(Me.uiAltro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiAltro.ResumeLayout(False)
        Me.uiAltroContainer.ResumeLayout(False)
        Me.uiAltroContainer.PerformLayout()
        CType(Me.uiComportamenti, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComportamenti.ResumeLayout(False)
        Me.uiComportamentiContainer.ResumeLayout(False)
        Me.uiComportamentiContainer.PerformLayout()
        CType(Me.UiGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox2.ResumeLayout(False)
        Me.UiGroupBox2.PerformLayout()
        CType(Me.UiGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiGroupBox1.ResumeLayout(False)
        Me.UiGroupBox1.PerformLayout()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
