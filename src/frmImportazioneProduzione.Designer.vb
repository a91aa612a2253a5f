<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportazioneProduzione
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXProduzione_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim SchemeOffice2007 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        GridEXProduzione_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportazioneProduzione))
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.chkEsportaDati = New Janus.Windows.EditControls.UICheckBox()
        Me.bntCancella = New Janus.Windows.EditControls.UIButton()
        Me.bntStampa = New Janus.Windows.EditControls.UIButton()
        Me.btnNuovaRiga = New Janus.Windows.EditControls.UIButton()
        Me.btnNuovaProduzione = New Janus.Windows.EditControls.UIButton()
        Me.btnConferma = New Janus.Windows.EditControls.UIButton()
        Me.lblModificati = New System.Windows.Forms.Label()
        Me.lblNuovi = New System.Windows.Forms.Label()
        Me.btnImporta = New Janus.Windows.EditControls.UIButton()
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.GridEXProduzione = New Janus.Windows.GridEX.GridEX()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.ofPRN = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.odPRN = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.GridEXProduzione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SchemeOffice2007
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
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiComandi.Id = New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1")
        Me.UiPanelManager1.Panels.Add(Me.uiComandi)
        Me.uiMain.Id = New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588")
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(693, 40), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(693, 385), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiComandi
        '
        Me.uiComandi.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.ContainerPanel
        Me.uiComandi.InnerContainer = Me.uiComandiContainer
        resources.ApplyResources(Me.uiComandi, "uiComandi")
        Me.uiComandi.Name = "uiComandi"
        '
        'uiComandiContainer
        '
        Me.uiComandiContainer.Controls.Add(Me.chkEsportaDati)
        Me.uiComandiContainer.Controls.Add(Me.bntCancella)
        Me.uiComandiContainer.Controls.Add(Me.bntStampa)
        Me.uiComandiContainer.Controls.Add(Me.btnNuovaRiga)
        Me.uiComandiContainer.Controls.Add(Me.btnNuovaProduzione)
        Me.uiComandiContainer.Controls.Add(Me.btnConferma)
        Me.uiComandiContainer.Controls.Add(Me.lblModificati)
        Me.uiComandiContainer.Controls.Add(Me.lblNuovi)
        Me.uiComandiContainer.Controls.Add(Me.btnImporta)
        resources.ApplyResources(Me.uiComandiContainer, "uiComandiContainer")
        Me.uiComandiContainer.Name = "uiComandiContainer"
        '
        'chkEsportaDati
        '
        resources.ApplyResources(Me.chkEsportaDati, "chkEsportaDati")
        Me.chkEsportaDati.BackColor = System.Drawing.Color.Transparent
        Me.chkEsportaDati.Name = "chkEsportaDati"
        Me.chkEsportaDati.VisualStyleManager = Me.VisualStyleManager1
        '
        'bntCancella
        '
        resources.ApplyResources(Me.bntCancella, "bntCancella")
        Me.bntCancella.Name = "bntCancella"
        Me.bntCancella.VisualStyleManager = Me.VisualStyleManager1
        '
        'bntStampa
        '
        resources.ApplyResources(Me.bntStampa, "bntStampa")
        Me.bntStampa.Name = "bntStampa"
        Me.bntStampa.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnNuovaRiga
        '
        resources.ApplyResources(Me.btnNuovaRiga, "btnNuovaRiga")
        Me.btnNuovaRiga.Name = "btnNuovaRiga"
        Me.btnNuovaRiga.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnNuovaProduzione
        '
        resources.ApplyResources(Me.btnNuovaProduzione, "btnNuovaProduzione")
        Me.btnNuovaProduzione.Name = "btnNuovaProduzione"
        Me.btnNuovaProduzione.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnConferma
        '
        resources.ApplyResources(Me.btnConferma, "btnConferma")
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.VisualStyleManager = Me.VisualStyleManager1
        '
        'lblModificati
        '
        resources.ApplyResources(Me.lblModificati, "lblModificati")
        Me.lblModificati.BackColor = System.Drawing.Color.Transparent
        Me.lblModificati.Name = "lblModificati"
        '
        'lblNuovi
        '
        resources.ApplyResources(Me.lblNuovi, "lblNuovi")
        Me.lblNuovi.BackColor = System.Drawing.Color.Transparent
        Me.lblNuovi.Name = "lblNuovi"
        '
        'btnImporta
        '
        resources.ApplyResources(Me.btnImporta, "btnImporta")
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiMain
        '
        Me.uiMain.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.ContainerPanel
        Me.uiMain.InnerContainer = Me.uiMainContainer
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.Name = "uiMain"
        '
        'uiMainContainer
        '
        Me.uiMainContainer.Controls.Add(Me.GridEXProduzione)
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'GridEXProduzione
        '
        resources.ApplyResources(Me.GridEXProduzione, "GridEXProduzione")
        Me.GridEXProduzione.DataSource = Me.BindingSource1
        resources.ApplyResources(GridEXProduzione_DesignTimeLayout, "GridEXProduzione_DesignTimeLayout")
        Me.GridEXProduzione.DesignTimeLayout = GridEXProduzione_DesignTimeLayout
        Me.GridEXProduzione.Name = "GridEXProduzione"
        Me.GridEXProduzione.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.GridEXProduzione.VisualStyleManager = Me.VisualStyleManager1
        '
        'BindingSource1
        '
        Me.BindingSource1.DataSource = GetType(ProdRiga)
        '
        'ofPRN
        '
        Me.ofPRN.FileName = "targhett.prn"
        Me.ofPRN.Multiselect = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "targhett.prn"
        '
        'frmImportazioneProduzione
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiComandi)
        Me.Name = "frmImportazioneProduzione"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        Me.uiComandiContainer.PerformLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        CType(Me.GridEXProduzione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnImporta As Janus.Windows.EditControls.UIButton
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents lblModificati As System.Windows.Forms.Label
    Friend WithEvents lblNuovi As System.Windows.Forms.Label
    Friend WithEvents GridEXProduzione As Janus.Windows.GridEX.GridEX
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents btnConferma As Janus.Windows.EditControls.UIButton
    Friend WithEvents ofPRN As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnNuovaProduzione As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnNuovaRiga As Janus.Windows.EditControls.UIButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents bntStampa As Janus.Windows.EditControls.UIButton
    Friend WithEvents bntCancella As Janus.Windows.EditControls.UIButton
    Friend WithEvents odPRN As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkEsportaDati As Janus.Windows.EditControls.UICheckBox
End Class
