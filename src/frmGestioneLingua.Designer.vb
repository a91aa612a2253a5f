<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneLingua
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SchemeOffice2007 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Dim grdTraduzioni_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestioneLingua))
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.cmdSalva = New Janus.Windows.EditControls.UIButton()
        Me.cmdEsci = New Janus.Windows.EditControls.UIButton()
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdTraduzioni = New Janus.Windows.GridEX.GridEX()
        Me.uiFiltroOrigine = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiFiltroOrigineContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uiFiltroDestinazione = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiFiltroDestinazioneContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uiAggiungi = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiAggiungiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.pnlCampiFiltroContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.grdTraduzioni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiFiltroOrigine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFiltroOrigine.SuspendLayout()
        CType(Me.uiFiltroDestinazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiFiltroDestinazione.SuspendLayout()
        CType(Me.uiAggiungi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiAggiungi.SuspendLayout()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiComandi
        '
        Me.uiComandi.Id = New System.Guid("9b2febb5-fd9b-4ba0-9f82-a0831b06ee66")
        Me.UiPanelManager1.Panels.Add(Me.uiComandi)
        '
        'uiMain
        '
        Me.uiMain.Id = New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588")
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("9b2febb5-fd9b-4ba0-9f82-a0831b06ee66"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(803, 44), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(803, 449), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("0d557e1b-7f93-4d8a-915d-8e836010574c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("32c8d393-c619-4734-a80e-2361d8649ee4"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("9b2febb5-fd9b-4ba0-9f82-a0831b06ee66"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ddd77175-4b85-476a-97f1-595cde28404b"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b9d7197f-1640-4b79-81e1-711bc565ec6a"), New System.Drawing.Point(176, 232), New System.Drawing.Size(200, 200), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiComandi
        '
        Me.uiComandi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiComandi.InnerContainer = Me.uiPanel0Container
        resources.ApplyResources(Me.uiComandi, "uiComandi")
        Me.uiComandi.Name = "uiComandi"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.cmdSalva)
        Me.uiPanel0Container.Controls.Add(Me.cmdEsci)
        resources.ApplyResources(Me.uiPanel0Container, "uiPanel0Container")
        Me.uiPanel0Container.Name = "uiPanel0Container"
        '
        'cmdSalva
        '
        resources.ApplyResources(Me.cmdSalva, "cmdSalva")
        Me.cmdSalva.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdSalva.Image = My.Resources.Resources.bottone_ok
        Me.cmdSalva.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.VisualStyleManager = Me.VisualStyleManager1
        '
        'cmdEsci
        '
        resources.ApplyResources(Me.cmdEsci, "cmdEsci")
        Me.cmdEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdEsci.Image = My.Resources.Resources.button_cancel_24
        Me.cmdEsci.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.cmdEsci.Name = "cmdEsci"
        Me.cmdEsci.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiMain
        '
        Me.uiMain.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiMain.InnerContainer = Me.uiMainContainer
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.Name = "uiMain"
        '
        'uiMainContainer
        '
        Me.uiMainContainer.Controls.Add(Me.grdTraduzioni)
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'grdTraduzioni
        '
        resources.ApplyResources(Me.grdTraduzioni, "grdTraduzioni")
        resources.ApplyResources(grdTraduzioni_DesignTimeLayout, "grdTraduzioni_DesignTimeLayout")
        Me.grdTraduzioni.DesignTimeLayout = grdTraduzioni_DesignTimeLayout
        Me.grdTraduzioni.Name = "grdTraduzioni"
        '
        'uiFiltroOrigine
        '
        Me.uiFiltroOrigine.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiFiltroOrigine.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiFiltroOrigine.InnerContainer = Me.uiFiltroOrigineContainer
        resources.ApplyResources(Me.uiFiltroOrigine, "uiFiltroOrigine")
        Me.uiFiltroOrigine.Name = "uiFiltroOrigine"
        '
        'uiFiltroOrigineContainer
        '
        resources.ApplyResources(Me.uiFiltroOrigineContainer, "uiFiltroOrigineContainer")
        Me.uiFiltroOrigineContainer.Name = "uiFiltroOrigineContainer"
        '
        'uiFiltroDestinazione
        '
        Me.uiFiltroDestinazione.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiFiltroDestinazione.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiFiltroDestinazione.InnerContainer = Me.uiFiltroDestinazioneContainer
        resources.ApplyResources(Me.uiFiltroDestinazione, "uiFiltroDestinazione")
        Me.uiFiltroDestinazione.Name = "uiFiltroDestinazione"
        '
        'uiFiltroDestinazioneContainer
        '
        resources.ApplyResources(Me.uiFiltroDestinazioneContainer, "uiFiltroDestinazioneContainer")
        Me.uiFiltroDestinazioneContainer.Name = "uiFiltroDestinazioneContainer"
        '
        'uiAggiungi
        '
        Me.uiAggiungi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiAggiungi.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiAggiungi.InnerContainer = Me.uiAggiungiContainer
        resources.ApplyResources(Me.uiAggiungi, "uiAggiungi")
        Me.uiAggiungi.Name = "uiAggiungi"
        '
        'uiAggiungiContainer
        '
        resources.ApplyResources(Me.uiAggiungiContainer, "uiAggiungiContainer")
        Me.uiAggiungiContainer.Name = "uiAggiungiContainer"
        '
        'pnlCampiFiltroContainer
        '
        resources.ApplyResources(Me.pnlCampiFiltroContainer, "pnlCampiFiltroContainer")
        Me.pnlCampiFiltroContainer.Name = "pnlCampiFiltroContainer"
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        resources.ApplyResources(Me.uiPanel0, "uiPanel0")
        Me.uiPanel0.Name = "uiPanel0"
        '
        'frmGestioneLingua
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdEsci
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiComandi)
        Me.Name = "frmGestioneLingua"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        CType(Me.grdTraduzioni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiFiltroOrigine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFiltroOrigine.ResumeLayout(False)
        CType(Me.uiFiltroDestinazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiFiltroDestinazione.ResumeLayout(False)
        CType(Me.uiAggiungi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiAggiungi.ResumeLayout(False)
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents pnlCampiFiltroContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiFiltroOrigine As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiFiltroOrigineContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiFiltroDestinazione As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiFiltroDestinazioneContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiAggiungi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiAggiungiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents cmdEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents grdTraduzioni As Janus.Windows.GridEX.GridEX
    Friend WithEvents cmdSalva As Janus.Windows.EditControls.UIButton
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel

End Class
