<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLingua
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLingua))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.cmdEsporta = New Janus.Windows.EditControls.UIButton
        Me.btnSalva = New Janus.Windows.EditControls.UIButton
        Me.lblModificati = New System.Windows.Forms.Label
        Me.lblNuovi = New System.Windows.Forms.Label
        Me.btnEsci = New Janus.Windows.EditControls.UIButton
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.txtLinguaCorrente = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbLingue = New Janus.Windows.EditControls.UIComboBox
        Me.uiCategorie = New Janus.Windows.UI.Dock.UIPanel
        Me.uiCategorieContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.uiModifica = New Janus.Windows.UI.Dock.UIPanel
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.uiCategorie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiCategorie.SuspendLayout()
        CType(Me.uiModifica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiModifica.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiComandi.Id = New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1")
        Me.UiPanelManager1.Panels.Add(Me.uiComandi)
        Me.uiMain.Id = New System.Guid("0913ae96-931a-421b-97b1-99000b784d22")
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(385, 40), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("0913ae96-931a-421b-97b1-99000b784d22"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(385, 212), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("04846ad8-29c8-445b-baac-351792d504d7"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("269c7bfe-b4b1-4fbc-852e-ebd93222cbae"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("0913ae96-931a-421b-97b1-99000b784d22"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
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
        'uiComandi
        '
        Me.uiComandi.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.uiComandiContainer.Controls.Add(Me.cmdEsporta)
        Me.uiComandiContainer.Controls.Add(Me.btnSalva)
        Me.uiComandiContainer.Controls.Add(Me.lblModificati)
        Me.uiComandiContainer.Controls.Add(Me.lblNuovi)
        Me.uiComandiContainer.Controls.Add(Me.btnEsci)
        resources.ApplyResources(Me.uiComandiContainer, "uiComandiContainer")
        Me.uiComandiContainer.Name = "uiComandiContainer"
        '
        'cmdEsporta
        '
        resources.ApplyResources(Me.cmdEsporta, "cmdEsporta")
        Me.cmdEsporta.Image = My.Resources.Resources.bottone_ok
        Me.cmdEsporta.Name = "cmdEsporta"
        Me.cmdEsporta.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnSalva
        '
        resources.ApplyResources(Me.btnSalva, "btnSalva")
        Me.btnSalva.Image = My.Resources.Resources.bottone_ok
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.VisualStyleManager = Me.VisualStyleManager1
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
        'btnEsci
        '
        resources.ApplyResources(Me.btnEsci, "btnEsci")
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiMain
        '
        Me.uiMain.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.InnerContainer = Me.uiMainContainer
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.Name = "uiMain"
        '
        'uiMainContainer
        '
        Me.uiMainContainer.Controls.Add(Me.txtLinguaCorrente)
        Me.uiMainContainer.Controls.Add(Me.Label2)
        Me.uiMainContainer.Controls.Add(Me.Label1)
        Me.uiMainContainer.Controls.Add(Me.cmbLingue)
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'txtLinguaCorrente
        '
        resources.ApplyResources(Me.txtLinguaCorrente, "txtLinguaCorrente")
        Me.txtLinguaCorrente.Name = "txtLinguaCorrente"
        Me.txtLinguaCorrente.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'cmbLingue
        '
        resources.ApplyResources(Me.cmbLingue, "cmbLingue")
        Me.cmbLingue.Name = "cmbLingue"
        Me.cmbLingue.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiCategorie
        '
        Me.uiCategorie.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCategorie.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCategorie.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiCategorie.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.ContainerPanel
        Me.uiCategorie.InnerContainer = Me.uiCategorieContainer
        resources.ApplyResources(Me.uiCategorie, "uiCategorie")
        Me.uiCategorie.Name = "uiCategorie"
        '
        'uiCategorieContainer
        '
        resources.ApplyResources(Me.uiCategorieContainer, "uiCategorieContainer")
        Me.uiCategorieContainer.Name = "uiCategorieContainer"
        '
        'uiModifica
        '
        Me.uiModifica.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiModifica.InnerContainer = Me.uiPanel0Container
        resources.ApplyResources(Me.uiModifica, "uiModifica")
        Me.uiModifica.Name = "uiModifica"
        '
        'uiPanel0Container
        '
        resources.ApplyResources(Me.uiPanel0Container, "uiPanel0Container")
        Me.uiPanel0Container.Name = "uiPanel0Container"
        '
        'frmLingua
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiComandi)
        Me.Name = "frmLingua"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        Me.uiComandiContainer.PerformLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        Me.uiMainContainer.PerformLayout()
        CType(Me.uiCategorie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiCategorie.ResumeLayout(False)
        CType(Me.uiModifica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiModifica.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents lblModificati As System.Windows.Forms.Label
    Friend WithEvents lblNuovi As System.Windows.Forms.Label
    Friend WithEvents uiModifica As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnSalva As Janus.Windows.EditControls.UIButton
    Friend WithEvents uiCategorie As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiCategorieContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbLingue As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLinguaCorrente As System.Windows.Forms.TextBox
    Friend WithEvents cmdEsporta As Janus.Windows.EditControls.UIButton
End Class
