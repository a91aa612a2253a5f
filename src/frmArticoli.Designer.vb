<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmArticoli
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Dim grdCampi_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdEstensione_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdAllegati_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.bsArticoli = New System.Windows.Forms.BindingSource(Me.components)
        Me.ofdImmagine = New System.Windows.Forms.OpenFileDialog()
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnNuovo = New Janus.Windows.EditControls.UIButton()
        Me.btnSalva = New Janus.Windows.EditControls.UIButton()
        Me.lblModificati = New System.Windows.Forms.Label()
        Me.lblNuovi = New System.Windows.Forms.Label()
        Me.lblDaControllare = New System.Windows.Forms.Label()
        Me.btnEsci = New Janus.Windows.EditControls.UIButton()
        Me.uiCategorie = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiCategorieContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.tvCategorie = New System.Windows.Forms.TreeView()
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdArticoli = New Janus.Windows.GridEX.GridEX()
        Me.uiDettaglio = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiModifica = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdCampi = New Janus.Windows.GridEX.GridEX()
        Me.uiEstensione = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiEstensioneContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdEstensione = New Janus.Windows.GridEX.GridEX()
        Me.uiAllegati = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiAllegatiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdAllegati = New Janus.Windows.GridEX.GridEX()
        Me.uiStorico = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiStoricoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdStorico = New Janus.Windows.GridEX.GridEX()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        CType(Me.uiCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiCategorie.SuspendLayout()
        Me.uiCategorieContainer.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.grdArticoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiDettaglio.SuspendLayout()
        CType(Me.uiModifica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiModifica.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.grdCampi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiEstensione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiEstensione.SuspendLayout()
        Me.uiEstensioneContainer.SuspendLayout()
        CType(Me.grdEstensione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiAllegati.SuspendLayout()
        Me.uiAllegatiContainer.SuspendLayout()
        CType(Me.grdAllegati, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiStorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiStorico.SuspendLayout()
        Me.uiStoricoContainer.SuspendLayout()
        CType(Me.grdStorico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiComandi.Id = New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1")
        Me.UiPanelManager1.Panels.Add(Me.uiComandi)
        Me.uiCategorie.Id = New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588")
        Me.UiPanelManager1.Panels.Add(Me.uiCategorie)
        Me.uiDettaglio.Id = New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45")
        Me.uiModifica.Id = New System.Guid("04846ad8-29c8-445b-baac-351792d504d7")
        Me.uiDettaglio.Panels.Add(Me.uiModifica)
        Me.uiEstensione.Id = New System.Guid("269c7bfe-b4b1-4fbc-852e-ebd93222cbae")
        Me.uiDettaglio.Panels.Add(Me.uiEstensione)
        Me.uiAllegati.Id = New System.Guid("3f1d7a52-8c0e-4b6a-9e27-5d41c8b0a913")
        Me.uiDettaglio.Panels.Add(Me.uiAllegati)
        Me.uiStorico.Id = New System.Guid("a7c2e915-64d3-4f08-b1ad-2e9f07c35b6e")
        Me.uiDettaglio.Panels.Add(Me.uiStorico)
        Me.UiPanelManager1.Panels.Add(Me.uiDettaglio)
        Me.uiMain.Id = New System.Guid("0913ae96-931a-421b-97b1-99000b784d22")
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(1000, 44), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(200, 636), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, Janus.Windows.UI.Dock.PanelDockStyle.Bottom, False, New System.Drawing.Size(800, 280), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("04846ad8-29c8-445b-baac-351792d504d7"), New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("269c7bfe-b4b1-4fbc-852e-ebd93222cbae"), New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("3f1d7a52-8c0e-4b6a-9e27-5d41c8b0a913"), New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a7c2e915-64d3-4f08-b1ad-2e9f07c35b6e"), New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("0913ae96-931a-421b-97b1-99000b784d22"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(800, 356), True)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Office2007"
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        '
        'ofdImmagine
        '
        Me.ofdImmagine.Filter = "Immagini|*.bmp;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.tiff|Tutti i file|*.*"
        '
        'uiComandi
        '
        Me.uiComandi.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.ContainerPanel
        Me.uiComandi.InnerContainer = Me.uiComandiContainer
        Me.uiComandi.Location = New System.Drawing.Point(0, 0)
        Me.uiComandi.Name = "uiComandi"
        Me.uiComandi.Size = New System.Drawing.Size(1000, 44)
        Me.uiComandi.TabIndex = 0
        '
        'uiComandiContainer
        '
        Me.uiComandiContainer.Controls.Add(Me.btnNuovo)
        Me.uiComandiContainer.Controls.Add(Me.btnSalva)
        Me.uiComandiContainer.Controls.Add(Me.lblModificati)
        Me.uiComandiContainer.Controls.Add(Me.lblNuovi)
        Me.uiComandiContainer.Controls.Add(Me.lblDaControllare)
        Me.uiComandiContainer.Controls.Add(Me.btnEsci)
        Me.uiComandiContainer.Location = New System.Drawing.Point(0, 0)
        Me.uiComandiContainer.Name = "uiComandiContainer"
        Me.uiComandiContainer.Size = New System.Drawing.Size(1000, 44)
        Me.uiComandiContainer.TabIndex = 0
        '
        'btnNuovo
        '
        Me.btnNuovo.Location = New System.Drawing.Point(8, 6)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(160, 32)
        Me.btnNuovo.TabIndex = 0
        Me.btnNuovo.Text = "Nuovo da esistente"
        Me.btnNuovo.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnSalva
        '
        Me.btnSalva.Image = My.Resources.Resources.bottone_ok
        Me.btnSalva.Location = New System.Drawing.Point(176, 6)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(100, 32)
        Me.btnSalva.TabIndex = 1
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.VisualStyleManager = Me.VisualStyleManager1
        '
        'lblModificati
        '
        Me.lblModificati.AutoSize = True
        Me.lblModificati.BackColor = System.Drawing.Color.Transparent
        Me.lblModificati.Location = New System.Drawing.Point(292, 15)
        Me.lblModificati.Name = "lblModificati"
        Me.lblModificati.Size = New System.Drawing.Size(70, 13)
        Me.lblModificati.TabIndex = 2
        Me.lblModificati.Text = "Modificati: 0"
        '
        'lblNuovi
        '
        Me.lblNuovi.AutoSize = True
        Me.lblNuovi.BackColor = System.Drawing.Color.Transparent
        Me.lblNuovi.Location = New System.Drawing.Point(392, 15)
        Me.lblNuovi.Name = "lblNuovi"
        Me.lblNuovi.Size = New System.Drawing.Size(50, 13)
        Me.lblNuovi.TabIndex = 3
        Me.lblNuovi.Text = "Nuovi: 0"
        '
        'lblDaControllare
        '
        Me.lblDaControllare.AutoSize = True
        Me.lblDaControllare.BackColor = System.Drawing.Color.Transparent
        Me.lblDaControllare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaControllare.ForeColor = System.Drawing.Color.Red
        Me.lblDaControllare.Location = New System.Drawing.Point(480, 15)
        Me.lblDaControllare.Name = "lblDaControllare"
        Me.lblDaControllare.Size = New System.Drawing.Size(140, 13)
        Me.lblDaControllare.TabIndex = 4
        Me.lblDaControllare.Text = "Articolo da controllare"
        Me.lblDaControllare.Visible = False
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Image = My.Resources.Resources.button_cancel_24
        Me.btnEsci.Location = New System.Drawing.Point(892, 6)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(100, 32)
        Me.btnEsci.TabIndex = 5
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiCategorie
        '
        Me.uiCategorie.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCategorie.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCategorie.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCategorie.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCategorie.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.ContainerPanel
        Me.uiCategorie.InnerContainer = Me.uiCategorieContainer
        Me.uiCategorie.Location = New System.Drawing.Point(0, 44)
        Me.uiCategorie.Name = "uiCategorie"
        Me.uiCategorie.Size = New System.Drawing.Size(200, 636)
        Me.uiCategorie.TabIndex = 1
        Me.uiCategorie.Text = "Categorie"
        '
        'uiCategorieContainer
        '
        Me.uiCategorieContainer.Controls.Add(Me.tvCategorie)
        Me.uiCategorieContainer.Location = New System.Drawing.Point(0, 20)
        Me.uiCategorieContainer.Name = "uiCategorieContainer"
        Me.uiCategorieContainer.Size = New System.Drawing.Size(200, 616)
        Me.uiCategorieContainer.TabIndex = 0
        '
        'tvCategorie
        '
        Me.tvCategorie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvCategorie.HideSelection = False
        Me.tvCategorie.Location = New System.Drawing.Point(0, 0)
        Me.tvCategorie.Name = "tvCategorie"
        Me.tvCategorie.Size = New System.Drawing.Size(200, 616)
        Me.tvCategorie.TabIndex = 0
        '
        'uiMain
        '
        Me.uiMain.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.InnerContainer = Me.uiMainContainer
        Me.uiMain.Location = New System.Drawing.Point(200, 44)
        Me.uiMain.Name = "uiMain"
        Me.uiMain.Size = New System.Drawing.Size(800, 356)
        Me.uiMain.TabIndex = 3
        Me.uiMain.Text = "Articoli"
        '
        'uiMainContainer
        '
        Me.uiMainContainer.Controls.Add(Me.grdArticoli)
        Me.uiMainContainer.Location = New System.Drawing.Point(0, 20)
        Me.uiMainContainer.Name = "uiMainContainer"
        Me.uiMainContainer.Size = New System.Drawing.Size(800, 336)
        Me.uiMainContainer.TabIndex = 0
        '
        'grdArticoli
        '
        Me.grdArticoli.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdArticoli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdArticoli.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdArticoli.DynamicFiltering = True
        Me.grdArticoli.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdArticoli.Location = New System.Drawing.Point(0, 0)
        Me.grdArticoli.Name = "grdArticoli"
        Me.grdArticoli.Size = New System.Drawing.Size(800, 336)
        Me.grdArticoli.TabIndex = 0
        Me.grdArticoli.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdArticoli.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiDettaglio
        '
        Me.uiDettaglio.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.Tab
        Me.uiDettaglio.Location = New System.Drawing.Point(200, 400)
        Me.uiDettaglio.Name = "uiDettaglio"
        Me.uiDettaglio.SelectedPanel = Me.uiModifica
        Me.uiDettaglio.Size = New System.Drawing.Size(800, 280)
        Me.uiDettaglio.TabIndex = 2
        '
        'uiModifica
        '
        Me.uiModifica.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.InnerContainer = Me.uiPanel0Container
        Me.uiModifica.Name = "uiModifica"
        Me.uiModifica.Text = "Campi"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.grdCampi)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        '
        'grdCampi
        '
        grdCampi_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable Key=""CampoArticolo"">" & _
            "<Column Key=""Campo"" Visible=""False"" />" & _
            "<Column Key=""Descrizione"" Caption=""Campo"" Width=""220"" EditType=""NoEdit"" />" & _
            "<Column Key=""Valore"" Caption=""Valore"" Width=""380"" />" & _
            "<Column Key=""TipoCampo"" Caption=""Editor"" Width=""100"" EditType=""NoEdit"" />" & _
            "</RootTable></GridEXLayoutData>"
        Me.grdCampi.DesignTimeLayout = grdCampi_DesignTimeLayout
        Me.grdCampi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdCampi.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdCampi.Name = "grdCampi"
        Me.grdCampi.TabIndex = 0
        Me.grdCampi.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdCampi.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiEstensione
        '
        Me.uiEstensione.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiEstensione.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiEstensione.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiEstensione.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiEstensione.InnerContainer = Me.uiEstensioneContainer
        Me.uiEstensione.Name = "uiEstensione"
        Me.uiEstensione.Text = "Estensione"
        '
        'uiEstensioneContainer
        '
        Me.uiEstensioneContainer.Controls.Add(Me.grdEstensione)
        Me.uiEstensioneContainer.Name = "uiEstensioneContainer"
        '
        'grdEstensione
        '
        grdEstensione_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable Key=""EDEstensioneArticolo"">" & _
            "<Column Key=""ChiaveArticolo"" Caption=""Codice articolo"" EditType=""NoEdit"" />" & _
            "<Column Key=""E001"" /><Column Key=""E002"" /><Column Key=""E003"" /><Column Key=""E004"" /><Column Key=""E005"" />" & _
            "<Column Key=""E006"" /><Column Key=""E007"" /><Column Key=""E008"" /><Column Key=""E009"" /><Column Key=""E010"" />" & _
            "</RootTable></GridEXLayoutData>"
        Me.grdEstensione.DesignTimeLayout = grdEstensione_DesignTimeLayout
        Me.grdEstensione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEstensione.Name = "grdEstensione"
        Me.grdEstensione.TabIndex = 0
        Me.grdEstensione.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdEstensione.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiAllegati
        '
        Me.uiAllegati.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiAllegati.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiAllegati.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiAllegati.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiAllegati.InnerContainer = Me.uiAllegatiContainer
        Me.uiAllegati.Name = "uiAllegati"
        Me.uiAllegati.Text = "Allegati"
        '
        'uiAllegatiContainer
        '
        Me.uiAllegatiContainer.Controls.Add(Me.grdAllegati)
        Me.uiAllegatiContainer.Name = "uiAllegatiContainer"
        '
        'grdAllegati
        '
        grdAllegati_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable Key=""EDAllegati"">" & _
            "<Column Key=""NomeDoc"" Caption=""Documento"" Width=""160"" /><Column Key=""TipoDoc"" Caption=""Tipo"" Width=""60"" />" & _
            "<Column Key=""LinguaDoc"" Caption=""Lingua"" Width=""70"" /><Column Key=""RevisioneDoc"" Caption=""Revisione"" Width=""70"" />" & _
            "<Column Key=""NumeroDoc"" Caption=""Numero"" Width=""80"" /><Column Key=""PathDoc"" Caption=""Percorso"" Width=""220"" />" & _
            "<Column Key=""Copie"" Width=""50"" /><Column Key=""Sequenza"" Width=""70"" /><Column Key=""Note"" Width=""160"" />" & _
            "</RootTable></GridEXLayoutData>"
        Me.grdAllegati.DesignTimeLayout = grdAllegati_DesignTimeLayout
        Me.grdAllegati.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdAllegati.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdAllegati.Name = "grdAllegati"
        Me.grdAllegati.TabIndex = 0
        Me.grdAllegati.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdAllegati.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiStorico
        '
        Me.uiStorico.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiStorico.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiStorico.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiStorico.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiStorico.InnerContainer = Me.uiStoricoContainer
        Me.uiStorico.Name = "uiStorico"
        Me.uiStorico.Text = "Storico"
        '
        'uiStoricoContainer
        '
        Me.uiStoricoContainer.Controls.Add(Me.grdStorico)
        Me.uiStoricoContainer.Name = "uiStoricoContainer"
        '
        'grdStorico
        '
        Me.grdStorico.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdStorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdStorico.Name = "grdStorico"
        Me.grdStorico.TabIndex = 0
        Me.grdStorico.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdStorico.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmArticoli
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 680)
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiDettaglio)
        Me.Controls.Add(Me.uiCategorie)
        Me.Controls.Add(Me.uiComandi)
        Me.MinimizeBox = False
        Me.Name = "frmArticoli"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione anagrafiche articoli"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        Me.uiComandiContainer.PerformLayout()
        CType(Me.uiCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiCategorie.ResumeLayout(False)
        Me.uiCategorieContainer.ResumeLayout(False)
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        CType(Me.grdArticoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiDettaglio.ResumeLayout(False)
        CType(Me.uiModifica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiModifica.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.grdCampi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiEstensione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiEstensione.ResumeLayout(False)
        Me.uiEstensioneContainer.ResumeLayout(False)
        CType(Me.grdEstensione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiAllegati.ResumeLayout(False)
        Me.uiAllegatiContainer.ResumeLayout(False)
        CType(Me.grdAllegati, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiStorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiStorico.ResumeLayout(False)
        Me.uiStoricoContainer.ResumeLayout(False)
        CType(Me.grdStorico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents bsArticoli As System.Windows.Forms.BindingSource
    Friend WithEvents ofdImmagine As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnNuovo As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnSalva As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblModificati As System.Windows.Forms.Label
    Friend WithEvents lblNuovi As System.Windows.Forms.Label
    Friend WithEvents lblDaControllare As System.Windows.Forms.Label
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents uiCategorie As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiCategorieContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents tvCategorie As System.Windows.Forms.TreeView
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdArticoli As Janus.Windows.GridEX.GridEX
    Friend WithEvents uiDettaglio As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiModifica As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdCampi As Janus.Windows.GridEX.GridEX
    Friend WithEvents uiEstensione As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiEstensioneContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdEstensione As Janus.Windows.GridEX.GridEX
    Friend WithEvents uiAllegati As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiAllegatiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdAllegati As Janus.Windows.GridEX.GridEX
    Friend WithEvents uiStorico As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiStoricoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents grdStorico As Janus.Windows.GridEX.GridEX
End Class
