<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim ExplorerBarGroup1 As Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem1 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem2 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup2 As Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem3 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem4 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup3 As Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem5 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem6 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarGroup4 As Janus.Windows.ExplorerBar.ExplorerBarGroup
        Dim ExplorerBarItem7 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem8 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem9 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem10 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem11 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem12 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem13 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarItem14 As Janus.Windows.ExplorerBar.ExplorerBarItem
        Dim ExplorerBarLayout1 As Janus.Windows.ExplorerBar.ExplorerBarLayout
        Dim BarraMenu_Layout_0_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_4 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_5 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_6 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_7 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_8 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_9 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_10 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_11 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_12 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim BarraMenu_Layout_0_Reference_13 As Janus.Windows.Common.Layouts.JanusLayoutReference
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme
        ExplorerBarGroup1 = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        ExplorerBarItem1 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem2 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarGroup2 = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        ExplorerBarItem3 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem4 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarGroup3 = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        ExplorerBarItem5 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem6 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarGroup4 = New Janus.Windows.ExplorerBar.ExplorerBarGroup
        ExplorerBarItem7 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem8 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem9 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem10 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem11 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem12 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem13 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarItem14 = New Janus.Windows.ExplorerBar.ExplorerBarItem
        ExplorerBarLayout1 = New Janus.Windows.ExplorerBar.ExplorerBarLayout
        BarraMenu_Layout_0_Reference_0 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group0.Items.Item0.Image")
        BarraMenu_Layout_0_Reference_1 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group0.Items.Item1.Image")
        BarraMenu_Layout_0_Reference_2 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group1.Items.Item0.Image")
        BarraMenu_Layout_0_Reference_3 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group1.Items.Item1.Image")
        BarraMenu_Layout_0_Reference_4 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group2.Items.Item0.Image")
        BarraMenu_Layout_0_Reference_5 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group2.Items.Item1.Image")
        BarraMenu_Layout_0_Reference_6 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item0.Image")
        BarraMenu_Layout_0_Reference_7 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item1.Image")
        BarraMenu_Layout_0_Reference_8 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item2.Image")
        BarraMenu_Layout_0_Reference_9 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item3.Image")
        BarraMenu_Layout_0_Reference_10 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item4.Image")
        BarraMenu_Layout_0_Reference_11 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item5.Image")
        BarraMenu_Layout_0_Reference_12 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item6.Image")
        BarraMenu_Layout_0_Reference_13 = New Janus.Windows.Common.Layouts.JanusLayoutReference("ExplorerBar.Groups.Group3.Items.Item7.Image")
        Dim resources As System.ComponentModel.ComponentResourceManager
        Dim UiStatusBarPanel1 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel
        Dim UiStatusBarPanel2 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel
        Dim UiStatusBarPanel3 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel
        Dim UiStatusBarPanel4 As Janus.Windows.UI.StatusBar.UIStatusBarPanel = New Janus.Windows.UI.StatusBar.UIStatusBarPanel
        resources = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.StileApplicazione = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiBackGroung = New Janus.Windows.UI.Dock.UIPanelGroup
        Me.uiMenu = New Janus.Windows.UI.Dock.UIPanel
        Me.uiMenuContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.BarraMenu = New Janus.Windows.ExplorerBar.ExplorerBar
        Me.uiMain = New Janus.Windows.UI.Dock.UIPanel
        Me.uiMainContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer
        Me.StatusBar = New Janus.Windows.UI.StatusBar.UIStatusBar
        Me.TimerData = New System.Windows.Forms.Timer(Me.components)
        Me.selFileImport = New System.Windows.Forms.OpenFileDialog
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiBackGroung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiBackGroung.SuspendLayout()
        CType(Me.uiMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMenu.SuspendLayout()
        Me.uiMenuContainer.SuspendLayout()
        CType(Me.BarraMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiPanelManager1.VisualStyleManager = Me.StileApplicazione
        Me.uiBackGroung.Id = New System.Guid("7fc22f52-019b-4140-b06f-756e3f29ceee")
        Me.uiBackGroung.StaticGroup = True
        Me.uiMenu.Id = New System.Guid("e7727e17-1baa-4997-877b-d2d061fa498c")
        Me.uiBackGroung.Panels.Add(Me.uiMenu)
        Me.uiMain.Id = New System.Guid("177cb490-b2b3-45d9-8987-e874ff4fb588")
        Me.uiBackGroung.Panels.Add(Me.uiMain)
        Me.UiPanelManager1.Panels.Add(Me.uiBackGroung)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("7fc22f52-019b-4140-b06f-756e3f29ceee"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(878, 528), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e7727e17-1baa-4997-877b-d2d061fa498c"), New System.Guid("7fc22f52-019b-4140-b06f-756e3f29ceee"), 172, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("177cb490-b2b3-45d9-8987-e874ff4fb588"), New System.Guid("7fc22f52-019b-4140-b06f-756e3f29ceee"), 702, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("31827445-64db-426e-bb5d-c3b99d51b93d"), Janus.Windows.UI.Dock.PanelGroupStyle.HorizontalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("7fc22f52-019b-4140-b06f-756e3f29ceee"), Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e7727e17-1baa-4997-877b-d2d061fa498c"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("177cb490-b2b3-45d9-8987-e874ff4fb588"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'StileApplicazione
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Personalizzato"
        JanusColorScheme1.Office2007ColorScheme = Janus.Windows.Common.Office2007ColorScheme.Black
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        JanusColorScheme1.WindowColor = System.Drawing.Color.Gainsboro
        Me.StileApplicazione.ColorSchemes.Add(JanusColorScheme1)
        Me.StileApplicazione.DefaultColorScheme = "Personalizzato"
        '
        'uiBackGroung
        '
        Me.uiBackGroung.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiBackGroung.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiBackGroung.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiBackGroung.GroupStyle = Janus.Windows.UI.Dock.PanelGroupStyle.VerticalTiles
        resources.ApplyResources(Me.uiBackGroung, "uiBackGroung")
        Me.uiBackGroung.Name = "uiBackGroung"
        '
        'uiMenu
        '
        Me.uiMenu.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.True
        Me.uiMenu.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.True
        Me.uiMenu.InnerContainer = Me.uiMenuContainer
        resources.ApplyResources(Me.uiMenu, "uiMenu")
        Me.uiMenu.Name = "uiMenu"
        '
        'uiMenuContainer
        '
        Me.uiMenuContainer.Controls.Add(Me.BarraMenu)
        resources.ApplyResources(Me.uiMenuContainer, "uiMenuContainer")
        Me.uiMenuContainer.Name = "uiMenuContainer"
        '
        'BarraMenu
        '
        resources.ApplyResources(Me.BarraMenu, "BarraMenu")
        Me.BarraMenu.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(ExplorerBarItem1, "ExplorerBarItem1")
        ExplorerBarItem1.Key = "ImportaAnagrafiche"
        resources.ApplyResources(ExplorerBarItem2, "ExplorerBarItem2")
        ExplorerBarItem2.Key = "GestioneAnagrafiche"
        ExplorerBarGroup1.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem1, ExplorerBarItem2})
        ExplorerBarGroup1.Key = "Anagrafiche"
        resources.ApplyResources(ExplorerBarGroup1, "ExplorerBarGroup1")
        resources.ApplyResources(ExplorerBarItem3, "ExplorerBarItem3")
        ExplorerBarItem3.Key = "ImportaProduzione"
        resources.ApplyResources(ExplorerBarItem4, "ExplorerBarItem4")
        ExplorerBarItem4.Key = "CreaProduzione"
        ExplorerBarGroup2.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem3, ExplorerBarItem4})
        ExplorerBarGroup2.Key = "Produzione"
        resources.ApplyResources(ExplorerBarGroup2, "ExplorerBarGroup2")
        resources.ApplyResources(ExplorerBarItem5, "ExplorerBarItem5")
        ExplorerBarItem5.Key = "PDF"
        resources.ApplyResources(ExplorerBarItem6, "ExplorerBarItem6")
        ExplorerBarItem6.Key = "ImportProduzione"
        ExplorerBarGroup3.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem5, ExplorerBarItem6})
        ExplorerBarGroup3.Key = "Stampa"
        resources.ApplyResources(ExplorerBarGroup3, "ExplorerBarGroup3")
        resources.ApplyResources(ExplorerBarItem7, "ExplorerBarItem7")
        ExplorerBarItem7.Key = "GestioneLinee"
        resources.ApplyResources(ExplorerBarItem8, "ExplorerBarItem8")
        ExplorerBarItem8.Key = "MappaCampiPDF"
        resources.ApplyResources(ExplorerBarItem9, "ExplorerBarItem9")
        ExplorerBarItem9.Key = "GestioneTraduzioni"
        resources.ApplyResources(ExplorerBarItem10, "ExplorerBarItem10")
        ExplorerBarItem10.Key = "GestioneDescrizione"
        resources.ApplyResources(ExplorerBarItem11, "ExplorerBarItem11")
        ExplorerBarItem11.Key = "GestioneLingua"
        resources.ApplyResources(ExplorerBarItem12, "ExplorerBarItem12")
        ExplorerBarItem12.Key = "GestioneKit"
        resources.ApplyResources(ExplorerBarItem13, "ExplorerBarItem13")
        ExplorerBarItem13.Key = "ContatoreMatricole"
        resources.ApplyResources(ExplorerBarItem14, "ExplorerBarItem14")
        ExplorerBarItem14.Key = "EsportazioneDati"
        ExplorerBarGroup4.Items.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarItem() {ExplorerBarItem7, ExplorerBarItem8, ExplorerBarItem9, ExplorerBarItem10, ExplorerBarItem11, ExplorerBarItem12, ExplorerBarItem13, ExplorerBarItem14})
        ExplorerBarGroup4.Key = "Tools"
        resources.ApplyResources(ExplorerBarGroup4, "ExplorerBarGroup4")
        Me.BarraMenu.Groups.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarGroup() {ExplorerBarGroup1, ExplorerBarGroup2, ExplorerBarGroup3, ExplorerBarGroup4})
        Me.BarraMenu.GroupsStateStyles.FormatStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(73, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(92, Byte), Integer))
        ExplorerBarLayout1.IsCurrentLayout = True
        ExplorerBarLayout1.Key = "Layout_Base"
        BarraMenu_Layout_0_Reference_0.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_0.Instance")
        BarraMenu_Layout_0_Reference_1.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_1.Instance")
        BarraMenu_Layout_0_Reference_2.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_2.Instance")
        BarraMenu_Layout_0_Reference_3.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_3.Instance")
        BarraMenu_Layout_0_Reference_4.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_4.Instance")
        BarraMenu_Layout_0_Reference_5.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_5.Instance")
        BarraMenu_Layout_0_Reference_6.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_6.Instance")
        BarraMenu_Layout_0_Reference_7.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_7.Instance")
        BarraMenu_Layout_0_Reference_8.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_8.Instance")
        BarraMenu_Layout_0_Reference_9.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_9.Instance")
        BarraMenu_Layout_0_Reference_10.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_10.Instance")
        BarraMenu_Layout_0_Reference_11.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_11.Instance")
        BarraMenu_Layout_0_Reference_12.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_12.Instance")
        BarraMenu_Layout_0_Reference_13.Instance = resources.GetObject("BarraMenu_Layout_0_Reference_13.Instance")
        ExplorerBarLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {BarraMenu_Layout_0_Reference_0, BarraMenu_Layout_0_Reference_1, BarraMenu_Layout_0_Reference_2, BarraMenu_Layout_0_Reference_3, BarraMenu_Layout_0_Reference_4, BarraMenu_Layout_0_Reference_5, BarraMenu_Layout_0_Reference_6, BarraMenu_Layout_0_Reference_7, BarraMenu_Layout_0_Reference_8, BarraMenu_Layout_0_Reference_9, BarraMenu_Layout_0_Reference_10, BarraMenu_Layout_0_Reference_11, BarraMenu_Layout_0_Reference_12, BarraMenu_Layout_0_Reference_13})
        resources.ApplyResources(ExplorerBarLayout1, "BarraMenu_Layout_0")
        Me.BarraMenu.Layouts.AddRange(New Janus.Windows.ExplorerBar.ExplorerBarLayout() {ExplorerBarLayout1})
        Me.BarraMenu.Name = "BarraMenu"
        Me.BarraMenu.Office2007ColorScheme = Janus.Windows.ExplorerBar.Office2007ColorScheme.Black
        Me.BarraMenu.SpecialGroupsStateStyles.FormatStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BarraMenu.VisualStyleManager = Me.StileApplicazione
        '
        'uiMain
        '
        Me.uiMain.AutoHideButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiMain.CloseButtonVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiMain.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.Borderless
        Me.uiMain.InnerContainer = Me.uiMainContainer
        resources.ApplyResources(Me.uiMain, "uiMain")
        Me.uiMain.Name = "uiMain"
        '
        'uiMainContainer
        '
        resources.ApplyResources(Me.uiMainContainer, "uiMainContainer")
        Me.uiMainContainer.Name = "uiMainContainer"
        '
        'StatusBar
        '
        resources.ApplyResources(Me.StatusBar, "StatusBar")
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        UiStatusBarPanel1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        UiStatusBarPanel1.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel1.FormatStyle.ForeColor = System.Drawing.Color.Red
        UiStatusBarPanel1.Key = "CapsLock"
        UiStatusBarPanel1.PanelType = Janus.Windows.UI.StatusBar.StatusBarPanelType.KeyCapsLock
        resources.ApplyResources(UiStatusBarPanel1, "UiStatusBarPanel1")
        UiStatusBarPanel2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        UiStatusBarPanel2.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel2.FormatStyle.ForeColor = System.Drawing.Color.Red
        UiStatusBarPanel2.Key = "NumLock"
        UiStatusBarPanel2.PanelType = Janus.Windows.UI.StatusBar.StatusBarPanelType.KeyNumLock
        resources.ApplyResources(UiStatusBarPanel2, "UiStatusBarPanel2")
        UiStatusBarPanel2.ToggleKeyValue = Janus.Windows.UI.StatusBar.ToggleKeyValue.Visible
        resources.ApplyResources(UiStatusBarPanel3, "UiStatusBarPanel3")
        UiStatusBarPanel3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel3.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel3.Key = "UserName"
        resources.ApplyResources(UiStatusBarPanel4, "UiStatusBarPanel4")
        UiStatusBarPanel4.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        UiStatusBarPanel4.BorderColor = System.Drawing.Color.Empty
        UiStatusBarPanel4.Key = "DataOra"
        Me.StatusBar.Panels.AddRange(New Janus.Windows.UI.StatusBar.UIStatusBarPanel() {UiStatusBarPanel1, UiStatusBarPanel2, UiStatusBarPanel3, UiStatusBarPanel4})
        Me.StatusBar.VisualStyleManager = Me.StileApplicazione
        '
        'selFileImport
        '
        Me.selFileImport.DefaultExt = "zip"
        resources.ApplyResources(Me.selFileImport, "selFileImport")
        Me.selFileImport.RestoreDirectory = True
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uiBackGroung)
        Me.Controls.Add(Me.StatusBar)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiBackGroung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiBackGroung.ResumeLayout(False)
        CType(Me.uiMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMenu.ResumeLayout(False)
        Me.uiMenuContainer.ResumeLayout(False)
        CType(Me.BarraMenu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiBackGroung As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiMenu As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMenuContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiMain As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiMainContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents StileApplicazione As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents StatusBar As Janus.Windows.UI.StatusBar.UIStatusBar
    Friend WithEvents TimerData As System.Windows.Forms.Timer
    Friend WithEvents selFileImport As System.Windows.Forms.OpenFileDialog
    Friend WithEvents BarraMenu As Janus.Windows.ExplorerBar.ExplorerBar
End Class
