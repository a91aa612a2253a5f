Partial Class frmStampaProduzione
    Inherits System.Windows.Forms.Form


    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SchemeOffice2007 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme
        Dim grdProduzioni_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdRighe_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdDettaglio_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim lstProduzioni_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStampaProduzione))
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.chkEsportaDati = New Janus.Windows.EditControls.UICheckBox
        Me.cmdCerca = New Janus.Windows.EditControls.UIButton
        Me.txtCercaArticolo = New Janus.Windows.GridEX.EditControls.EditBox
        Me.cmdEsci = New Janus.Windows.EditControls.UIButton
        Me.btnDettaglio = New Janus.Windows.EditControls.UIButton
        Me.btnRighe = New Janus.Windows.EditControls.UIButton
        Me.btnProduzione = New Janus.Windows.EditControls.UIButton
        Me.btnStampaSequenza = New Janus.Windows.EditControls.UIButton
        Me.btnEsportaSequenza = New Janus.Windows.EditControls.UIButton
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiProduzione = New Janus.Windows.UI.Dock.UIPanel
        Me.uiProduzioneContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.grdProduzioni = New Janus.Windows.GridEX.GridEX
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.uiRiga = New Janus.Windows.UI.Dock.UIPanel
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.grdRighe = New Janus.Windows.GridEX.GridEX
        Me.uiDettaglio = New Janus.Windows.UI.Dock.UIPanel
        Me.uiDettaglioContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grdDettaglio = New Janus.Windows.GridEX.GridEX
        Me.ProdDettaglioBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstProduzioni = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.cmdChiudi = New Janus.Windows.EditControls.UIButton
        Me.dlgFileRiepilogativo = New System.Windows.Forms.SaveFileDialog
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        CType(Me.uiProduzione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiProduzione.SuspendLayout()
        Me.uiProduzioneContainer.SuspendLayout()
        CType(Me.grdProduzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiRiga.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.grdRighe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiDettaglio.SuspendLayout()
        Me.uiDettaglioContainer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdDettaglio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProdDettaglioBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstProduzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VisualStyleManager1
        '
        SchemeOffice2007.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        SchemeOffice2007.Name = "SchemeOffice2007"
        SchemeOffice2007.Office2007CustomColor = System.Drawing.Color.Empty
        SchemeOffice2007.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        Me.VisualStyleManager1.ColorSchemes.Add(SchemeOffice2007)
        Me.VisualStyleManager1.DefaultColorScheme = "SchemeOffice2007"
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.AllowPanelDrag = False
        Me.UiPanelManager1.AllowPanelDrop = False
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiComandi.Id = New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1")
        Me.UiPanelManager1.Panels.Add(Me.uiComandi)
        Me.uiMain.Id = New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef")
        Me.uiProduzione.Id = New System.Guid("c9fb52bf-6d5d-41e3-92d9-e59b0e972098")
        Me.uiMain.Panels.Add(Me.uiProduzione)
        Me.uiRiga.Id = New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588")
        Me.uiMain.Panels.Add(Me.uiRiga)
        Me.uiDettaglio.Id = New System.Guid("09ea2a81-2303-4ac7-9db2-3b2040c4a7d7")
        Me.uiMain.Panels.Add(Me.uiDettaglio)
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), Janus.Windows.UI.Dock.PanelGroupStyle.TabbedDocument, Janus.Windows.UI.Dock.PanelDockStyle.Fill, False, New System.Drawing.Size(821, 357), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c9fb52bf-6d5d-41e3-92d9-e59b0e972098"), New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("09ea2a81-2303-4ac7-9db2-3b2040c4a7d7"), New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(821, 40), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b0be8877-b190-4473-827a-77f1cc21c300"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), Janus.Windows.UI.Dock.PanelGroupStyle.TabbedDocument, False, New System.Drawing.Point(517, 342), New System.Drawing.Size(200, 200), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c9fb52bf-6d5d-41e3-92d9-e59b0e972098"), New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), -1, False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), -1, False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("09ea2a81-2303-4ac7-9db2-3b2040c4a7d7"), New System.Guid("baa166b2-4b68-4aa7-be9f-0f42fd5a2aef"), -1, False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiComandi
        '
        Me.uiComandi.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiComandi.InnerContainer = Me.uiComandiContainer
        resources.ApplyResources(Me.uiComandi, "uiComandi")
        Me.uiComandi.Name = "uiComandi"
        '
        'uiComandiContainer
        '
        Me.uiComandiContainer.Controls.Add(Me.chkEsportaDati)
        Me.uiComandiContainer.Controls.Add(Me.cmdCerca)
        Me.uiComandiContainer.Controls.Add(Me.txtCercaArticolo)
        Me.uiComandiContainer.Controls.Add(Me.cmdEsci)
        Me.uiComandiContainer.Controls.Add(Me.btnDettaglio)
        Me.uiComandiContainer.Controls.Add(Me.btnRighe)
        Me.uiComandiContainer.Controls.Add(Me.btnProduzione)
        Me.uiComandiContainer.Controls.Add(Me.btnStampaSequenza)
        Me.uiComandiContainer.Controls.Add(Me.btnEsportaSequenza)
        resources.ApplyResources(Me.uiComandiContainer, "uiComandiContainer")
        Me.uiComandiContainer.Name = "uiComandiContainer"
        '
        'chkEsportaDati
        '
        Me.chkEsportaDati.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkEsportaDati, "chkEsportaDati")
        Me.chkEsportaDati.Name = "chkEsportaDati"
        Me.chkEsportaDati.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmdCerca
        '
        resources.ApplyResources(Me.cmdCerca, "cmdCerca")
        Me.cmdCerca.Name = "cmdCerca"
        Me.cmdCerca.VisualStyleManager = Me.VisualStyleManager1
        '
        'txtCercaArticolo
        '
        resources.ApplyResources(Me.txtCercaArticolo, "txtCercaArticolo")
        Me.txtCercaArticolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCercaArticolo.Name = "txtCercaArticolo"
        '
        'cmdEsci
        '
        resources.ApplyResources(Me.cmdEsci, "cmdEsci")
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnDettaglio
        '
        resources.ApplyResources(Me.btnDettaglio, "btnDettaglio")
        Me.btnDettaglio.Name = "btnDettaglio"
        Me.btnDettaglio.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnRighe
        '
        resources.ApplyResources(Me.btnRighe, "btnRighe")
        Me.btnRighe.Name = "btnRighe"
        Me.btnRighe.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnProduzione
        '
        resources.ApplyResources(Me.btnProduzione, "btnProduzione")
        Me.btnProduzione.Name = "btnProduzione"
        Me.btnProduzione.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnStampaSequenza
        '
        resources.ApplyResources(Me.btnStampaSequenza, "btnStampaSequenza")
        Me.btnStampaSequenza.Name = "btnStampaSequenza"
        Me.btnStampaSequenza.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnEsportaSequenza
        '
        resources.ApplyResources(Me.btnEsportaSequenza, "btnEsportaSequenza")
        Me.btnEsportaSequenza.Name = "btnEsportaSequenza"
        Me.btnEsportaSequenza.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiMain
        '
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.FloatingLocation = New System.Drawing.Point(517, 342)
        Me.uiMain.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.TabbedDocument
        Me.uiMain.Name = "uiMain"
        Me.uiMain.SelectedPanel = Me.uiRiga
        '
        'uiProduzione
        '
        Me.uiProduzione.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiProduzione.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiProduzione.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiProduzione.InnerContainer = Me.uiProduzioneContainer
        resources.ApplyResources(Me.uiProduzione, "uiProduzione")
        Me.uiProduzione.Name = "uiProduzione"
        '
        'uiProduzioneContainer
        '
        Me.uiProduzioneContainer.Controls.Add(Me.grdProduzioni)
        resources.ApplyResources(Me.uiProduzioneContainer, "uiProduzioneContainer")
        Me.uiProduzioneContainer.Name = "uiProduzioneContainer"
        '
        'grdProduzioni
        '
        Me.grdProduzioni.AllowCardSizing = False
        Me.grdProduzioni.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        resources.ApplyResources(Me.grdProduzioni, "grdProduzioni")
        Me.grdProduzioni.DataSource = Me.BindingSource1
        resources.ApplyResources(grdProduzioni_DesignTimeLayout, "grdProduzioni_DesignTimeLayout")
        Me.grdProduzioni.DesignTimeLayout = grdProduzioni_DesignTimeLayout
        Me.grdProduzioni.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdProduzioni.Name = "grdProduzioni"
        Me.grdProduzioni.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdProduzioni.VisualStyleManager = Me.VisualStyleManager1
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = GetType(stickerManager.ProdRiga)
        '
        'uiRiga
        '
        Me.uiRiga.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiRiga.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiRiga.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiRiga.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiRiga.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiRiga.InnerContainer = Me.uiMainContainer
        resources.ApplyResources(Me.uiRiga, "uiRiga")
        Me.uiRiga.Name = "uiRiga"
        '
        'uiMainContainer
        '
        Me.uiMainContainer.Controls.Add(Me.grdRighe)
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'grdRighe
        '
        Me.grdRighe.DataSource = Me.BindingSource1
        resources.ApplyResources(grdRighe_DesignTimeLayout, "grdRighe_DesignTimeLayout")
        Me.grdRighe.DesignTimeLayout = grdRighe_DesignTimeLayout
        resources.ApplyResources(Me.grdRighe, "grdRighe")
        Me.grdRighe.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdRighe.Name = "grdRighe"
        Me.grdRighe.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdRighe.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiDettaglio
        '
        Me.uiDettaglio.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiDettaglio.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiDettaglio.InnerContainer = Me.uiDettaglioContainer
        resources.ApplyResources(Me.uiDettaglio, "uiDettaglio")
        Me.uiDettaglio.Name = "uiDettaglio"
        '
        'uiDettaglioContainer
        '
        Me.uiDettaglioContainer.Controls.Add(Me.Panel1)
        resources.ApplyResources(Me.uiDettaglioContainer, "uiDettaglioContainer")
        Me.uiDettaglioContainer.Name = "uiDettaglioContainer"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.grdDettaglio)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'grdDettaglio
        '
        resources.ApplyResources(grdDettaglio_DesignTimeLayout, "grdDettaglio_DesignTimeLayout")
        Me.grdDettaglio.DesignTimeLayout = grdDettaglio_DesignTimeLayout
        resources.ApplyResources(Me.grdDettaglio, "grdDettaglio")
        Me.grdDettaglio.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.grdDettaglio.Name = "grdDettaglio"
        Me.grdDettaglio.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        '
        'ProdDettaglioBindingSource
        '
        Me.ProdDettaglioBindingSource.DataSource = GetType(stickerManager.ProdDettaglio)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'lstProduzioni
        '
        resources.ApplyResources(Me.lstProduzioni, "lstProduzioni")
        resources.ApplyResources(lstProduzioni_DesignTimeLayout, "lstProduzioni_DesignTimeLayout")
        Me.lstProduzioni.DesignTimeLayout = lstProduzioni_DesignTimeLayout
        Me.lstProduzioni.DisplayMember = "Testo"
        Me.lstProduzioni.Name = "lstProduzioni"
        Me.lstProduzioni.SelectedIndex = -1
        Me.lstProduzioni.SelectedItem = Nothing
        Me.lstProduzioni.ValueMember = "IDProduzione"
        '
        'cmdChiudi
        '
        resources.ApplyResources(Me.cmdChiudi, "cmdChiudi")
        Me.cmdChiudi.Name = "cmdChiudi"
        Me.cmdChiudi.VisualStyleManager = Me.VisualStyleManager1
        '
        'dlgFileRiepilogativo
        '
        '
        'frmStampaProduzione
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmdChiudi)
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiComandi)
        Me.Name = "frmStampaProduzione"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        Me.uiComandiContainer.PerformLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        CType(Me.uiProduzione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiProduzione.ResumeLayout(False)
        Me.uiProduzioneContainer.ResumeLayout(False)
        CType(Me.grdProduzioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiRiga, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiRiga.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        CType(Me.grdRighe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiDettaglio.ResumeLayout(False)
        Me.uiDettaglioContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdDettaglio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProdDettaglioBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstProduzioni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiRiga As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents lstProduzioni As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnStampaSequenza As Janus.Windows.EditControls.UIButton
End Class
