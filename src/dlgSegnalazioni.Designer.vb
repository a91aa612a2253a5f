<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSegnalazioni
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
        Me.components = New System.ComponentModel.Container
        Dim grdSegnalazione_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgSegnalazioni))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.cmdEsportaSegnalazioni = New Janus.Windows.EditControls.UIButton
        Me.lblNumAvvisi = New System.Windows.Forms.Label
        Me.btnEsci = New Janus.Windows.EditControls.UIButton
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.grdSegnalazione = New Janus.Windows.GridEX.GridEX
        Me.dlgSaveFileTXT = New System.Windows.Forms.SaveFileDialog
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.grdSegnalazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.AutoHideButtonVisible = CType(resources.GetObject("UiPanelManager1.DefaultPanelSettings.AutoHideButtonVisible"), Boolean)
        Me.UiPanelManager1.DefaultPanelSettings.CaptionDoubleClickAction = Janus.Windows.UI.Dock.CaptionDoubleClickAction.None
        Me.UiPanelManager1.DefaultPanelSettings.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.[Default]
        Me.uiComandi.Id = New System.Guid("5fa17435-2857-41b9-8243-4f25a61d2ff3")
        Me.UiPanelManager1.Panels.Add(Me.uiComandi)
        Me.uiMain.Id = New System.Guid("b77a7c60-f1bf-48c1-97d8-d58ca5ac5bf2")
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("b77a7c60-f1bf-48c1-97d8-d58ca5ac5bf2"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(580, 276), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("5fa17435-2857-41b9-8243-4f25a61d2ff3"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(580, 40), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("5fa17435-2857-41b9-8243-4f25a61d2ff3"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("b77a7c60-f1bf-48c1-97d8-d58ca5ac5bf2"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiComandi
        '
        Me.uiComandi.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.[Default]
        Me.uiComandi.InnerContainer = Me.uiComandiContainer
        resources.ApplyResources(Me.uiComandi, "uiComandi")
        Me.uiComandi.Name = "uiComandi"
        '
        'uiComandiContainer
        '
        Me.uiComandiContainer.BackColor = System.Drawing.SystemColors.Control
        Me.uiComandiContainer.Controls.Add(Me.cmdEsportaSegnalazioni)
        Me.uiComandiContainer.Controls.Add(Me.lblNumAvvisi)
        Me.uiComandiContainer.Controls.Add(Me.btnEsci)
        resources.ApplyResources(Me.uiComandiContainer, "uiComandiContainer")
        Me.uiComandiContainer.Name = "uiComandiContainer"
        '
        'cmdEsportaSegnalazioni
        '
        resources.ApplyResources(Me.cmdEsportaSegnalazioni, "cmdEsportaSegnalazioni")
        Me.cmdEsportaSegnalazioni.Image = My.Resources.Resources.RigthRow
        Me.cmdEsportaSegnalazioni.Name = "cmdEsportaSegnalazioni"
        '
        'lblNumAvvisi
        '
        resources.ApplyResources(Me.lblNumAvvisi, "lblNumAvvisi")
        Me.lblNumAvvisi.BackColor = System.Drawing.Color.Transparent
        Me.lblNumAvvisi.Name = "lblNumAvvisi"
        '
        'btnEsci
        '
        resources.ApplyResources(Me.btnEsci, "btnEsci")
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.Name = "btnEsci"
        '
        'uiMain
        '
        Me.uiMain.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiMain.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.[Default]
        Me.uiMain.InnerContainer = Me.uiMainContainer
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.Name = "uiMain"
        '
        'uiMainContainer
        '
        Me.uiMainContainer.Controls.Add(Me.grdSegnalazione)
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'grdSegnalazione
        '
        Me.grdSegnalazione.BackColor = System.Drawing.SystemColors.Info
        Me.grdSegnalazione.BoundMode = Janus.Windows.GridEX.BoundMode.Bound
        Me.grdSegnalazione.ColumnAutoResize = True
        Me.grdSegnalazione.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        resources.ApplyResources(grdSegnalazione_DesignTimeLayout, "grdSegnalazione_DesignTimeLayout")
        Me.grdSegnalazione.DesignTimeLayout = grdSegnalazione_DesignTimeLayout
        resources.ApplyResources(Me.grdSegnalazione, "grdSegnalazione")
        Me.grdSegnalazione.DynamicFiltering = True
        Me.grdSegnalazione.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdSegnalazione.GroupByBoxVisible = False
        Me.grdSegnalazione.Name = "grdSegnalazione"
        '
        'dlgSaveFileTXT
        '
        Me.dlgSaveFileTXT.DefaultExt = "txt"
        Me.dlgSaveFileTXT.FileName = "Segnalazioni"
        resources.ApplyResources(Me.dlgSaveFileTXT, "dlgSaveFileTXT")
        '
        'dlgSegnalazioni
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiComandi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "dlgSegnalazioni"
        Me.ShowInTaskbar = False
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        Me.uiComandiContainer.PerformLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        CType(Me.grdSegnalazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents grdSegnalazione As Janus.Windows.GridEX.GridEX
    Friend WithEvents lblNumAvvisi As System.Windows.Forms.Label
    Friend WithEvents cmdEsportaSegnalazioni As Janus.Windows.EditControls.UIButton
    Friend WithEvents dlgSaveFileTXT As System.Windows.Forms.SaveFileDialog
End Class
