<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgGestioneLinee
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
        Dim grdLineeProd_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgGestioneLinee))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiComandi = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiComandiContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnOK = New Janus.Windows.EditControls.UIButton()
        Me.btnEsci = New Janus.Windows.EditControls.UIButton()
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.grdLineeProd = New Janus.Windows.GridEX.GridEX()
        Me.GestioneLineeProdBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiComandi.SuspendLayout()
        Me.uiComandiContainer.SuspendLayout()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.uiMainContainer.SuspendLayout()
        CType(Me.grdLineeProd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GestioneLineeProdBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.uiComandi.Id = New System.Guid("ae3e210a-5081-470c-848d-9a5122ce85bc")
        Me.UiPanelManager1.Panels.Add(Me.uiComandi)
        Me.uiMain.Id = New System.Guid("532252c9-6b86-47eb-8b28-bb733ab0dce0")
        Me.UiPanelManager1.Panels.Add(Me.uiMain)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("532252c9-6b86-47eb-8b28-bb733ab0dce0"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(613, 322), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("ae3e210a-5081-470c-848d-9a5122ce85bc"), Janus.Windows.UI.Dock.PanelDockStyle.Bottom, New System.Drawing.Size(613, 44), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ae3e210a-5081-470c-848d-9a5122ce85bc"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("532252c9-6b86-47eb-8b28-bb733ab0dce0"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiComandi
        '
        Me.uiComandi.AllowPanelDrag = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.AllowPanelDrop = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiComandi.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiComandi.InnerContainer = Me.uiComandiContainer
        resources.ApplyResources(Me.uiComandi, "uiComandi")
        Me.uiComandi.Name = "uiComandi"
        '
        'uiComandiContainer
        '
        Me.uiComandiContainer.Controls.Add(Me.btnOK)
        Me.uiComandiContainer.Controls.Add(Me.btnEsci)
        resources.ApplyResources(Me.uiComandiContainer, "uiComandiContainer")
        Me.uiComandiContainer.Name = "uiComandiContainer"
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Image = My.Resources.Resources.bottone_ok
        Me.btnOK.Name = "btnOK"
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
        Me.uiMain.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseFormatStyle
        Me.uiMain.InnerContainer = Me.uiMainContainer
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.Name = "uiMain"
        '
        'uiMainContainer
        '
        Me.uiMainContainer.Controls.Add(Me.grdLineeProd)
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'grdLineeProd
        '
        Me.grdLineeProd.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdLineeProd.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdLineeProd.ColumnAutoResize = True
        Me.grdLineeProd.DataSource = Me.GestioneLineeProdBindingSource
        resources.ApplyResources(grdLineeProd_Layout_0, "grdLineeProd_DesignTimeLayout")
        Me.grdLineeProd.DesignTimeLayout = grdLineeProd_Layout_0
        resources.ApplyResources(Me.grdLineeProd, "grdLineeProd")
        Me.grdLineeProd.GroupByBoxVisible = False
        Me.grdLineeProd.Name = "grdLineeProd"
        '
        'GestioneLineeProdBindingSource
        '
        Me.GestioneLineeProdBindingSource.DataSource = GetType(stickerManager.GestioneLineeProd)
        '
        'dlgGestioneLinee
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiMain)
        Me.Controls.Add(Me.uiComandi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgGestioneLinee"
        Me.ShowInTaskbar = False
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiComandi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiComandi.ResumeLayout(False)
        Me.uiComandiContainer.ResumeLayout(False)
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.uiMainContainer.ResumeLayout(False)
        CType(Me.grdLineeProd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GestioneLineeProdBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiComandi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiComandiContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents grdLineeProd As Janus.Windows.GridEX.GridEX
    Friend WithEvents GestioneLineeProdBindingSource As System.Windows.Forms.BindingSource
End Class
