<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgQtaArticolo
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
        Me.components = New System.ComponentModel.Container
        Dim grdRiga_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgQtaArticolo))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.btnSalva = New Janus.Windows.EditControls.UIButton
        Me.btnEsci = New Janus.Windows.EditControls.UIButton
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtQta = New Janus.Windows.GridEX.EditControls.NumericEditBox
        Me.grdRiga = New Janus.Windows.GridEX.GridEX
        Dim ProdRigaBindingSource As System.Windows.Forms.BindingSource
        ProdRigaBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.grdRiga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(ProdRigaBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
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
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), Janus.Windows.UI.Dock.PanelDockStyle.Bottom, New System.Drawing.Size(270, 40), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("0913ae96-931a-421b-97b1-99000b784d22"), Janus.Windows.UI.Dock.PanelDockStyle.Left, New System.Drawing.Size(270, 317), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("c69f888c-3d34-4243-b795-9c36b4ad13e1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("fcfd720b-6267-4def-849b-7c686ae04588"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("04846ad8-29c8-445b-baac-351792d504d7"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8ebcc9db-d9fd-4571-9360-5bed4a1b8b45"), Janus.Windows.UI.Dock.PanelGroupStyle.Tab, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("269c7bfe-b4b1-4fbc-852e-ebd93222cbae"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("0913ae96-931a-421b-97b1-99000b784d22"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiComandi
        '
        Me.uiComandi.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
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
        Me.uiComandiContainer.Controls.Add(Me.btnSalva)
        Me.uiComandiContainer.Controls.Add(Me.btnEsci)
        resources.ApplyResources(Me.uiComandiContainer, "uiComandiContainer")
        Me.uiComandiContainer.Name = "uiComandiContainer"
        '
        'btnSalva
        '
        resources.ApplyResources(Me.btnSalva, "btnSalva")
        Me.btnSalva.Image = My.Resources.Resources.bottone_ok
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
        Me.uiMainContainer.Controls.Add(Me.grdRiga)
        Me.uiMainContainer.Controls.Add(Me.Label1)
        Me.uiMainContainer.Controls.Add(Me.txtQta)
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'txtQta
        '
        resources.ApplyResources(Me.txtQta, "txtQta")
        Me.txtQta.Name = "txtQta"
        Me.txtQta.Value = 1
        Me.txtQta.ValueType = Janus.Windows.GridEX.NumericEditValueType._Number
        Me.txtQta.VisualStyleManager = Me.VisualStyleManager1
        '
        'grdRiga
        '
        resources.ApplyResources(Me.grdRiga, "grdRiga")
        Me.grdRiga.CardWidth = 225
        Me.grdRiga.DataSource = ProdRigaBindingSource
        resources.ApplyResources(grdRiga_DesignTimeLayout, "grdRiga_DesignTimeLayout")
        Me.grdRiga.DesignTimeLayout = grdRiga_DesignTimeLayout
        Me.grdRiga.Name = "grdRiga"
        Me.grdRiga.View = Janus.Windows.GridEX.View.CardView
        Me.grdRiga.VisualStyleManager = Me.VisualStyleManager1
        '
        'ProdRigaBindingSource
        '
        ProdRigaBindingSource.AllowNew = False
        ProdRigaBindingSource.DataSource = GetType(stickerManager.ProdRiga)
        '
        'dlgQtaArticolo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiComandi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgQtaArticolo"
        Me.ShowInTaskbar = False
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        Me.uiMainContainer.PerformLayout()
        CType(Me.grdRiga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(ProdRigaBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnSalva As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents txtQta As Janus.Windows.GridEX.EditControls.NumericEditBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdRiga As Janus.Windows.GridEX.GridEX
End Class
