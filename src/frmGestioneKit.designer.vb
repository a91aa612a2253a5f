<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneKit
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
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        GridEX1_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGestioneKit))
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX()
        Me.GestionaleKitBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.StickerDB_ForniDataSet = New stickerManager.StickerDB_ForniDataSet()
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnOK = New Janus.Windows.EditControls.UIButton()
        Me.btnEsci = New Janus.Windows.EditControls.UIButton()
        Me.uiPanel0CaptionContainer = New Janus.Windows.UI.Dock.UIPanelCaptionContainer()
        Me.GestionaleKitTableAdapter = New stickerManager.StickerDB_ForniDataSetTableAdapters.GestionaleKitTableAdapter()
        Me.TableAdapterManager = New stickerManager.StickerDB_ForniDataSetTableAdapters.TableAdapterManager()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GestionaleKitBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StickerDB_ForniDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        Me.SuspendLayout()
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.SolidColor
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiPanel0.Id = New System.Guid("118cb91f-e5d7-465c-8b7c-25fd3e024934")
        Me.uiPanel0.StaticGroup = True
        Me.uiPanel1.Id = New System.Guid("244609ac-fc91-4106-a272-8ce1c2182d53")
        Me.uiPanel0.Panels.Add(Me.uiPanel1)
        Me.uiPanel2.Id = New System.Guid("8dbf5032-eda3-4859-8232-32465a4727a1")
        Me.uiPanel0.Panels.Add(Me.uiPanel2)
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        '
        '_Design Time Dock Panel Information
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("118cb91f-e5d7-465c-8b7c-25fd3e024934"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, Janus.Windows.UI.Dock.PanelDockStyle.Fill, True, New System.Drawing.Size(591, 371), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("244609ac-fc91-4106-a272-8ce1c2182d53"), New System.Guid("118cb91f-e5d7-465c-8b7c-25fd3e024934"), 323, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8dbf5032-eda3-4859-8232-32465a4727a1"), New System.Guid("118cb91f-e5d7-465c-8b7c-25fd3e024934"), 44, True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("118cb91f-e5d7-465c-8b7c-25fd3e024934"), Janus.Windows.UI.Dock.PanelGroupStyle.Default, True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("244609ac-fc91-4106-a272-8ce1c2182d53"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8dbf5032-eda3-4859-8232-32465a4727a1"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "SchemeOffice2007"
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        Me.VisualStyleManager1.DefaultColorScheme = "SchemeOffice2007"
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel0.ContainerCaption = True
        Me.uiPanel0.ContainerCaptionControl = Me.uiPanel0CaptionContainer
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(591, 371)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel1
        '
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(591, 323)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.GridEX1)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(589, 321)
        Me.uiPanel1Container.TabIndex = 0
        '
        'GridEX1
        '
        Me.GridEX1.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridEX1.AllowCardSizing = False
        Me.GridEX1.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GridEX1.ColumnAutoResize = True
        Me.GridEX1.DataSource = Me.GestionaleKitBindingSource
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("GridEX1_DesignTimeLayout.LayoutString")
        Me.GridEX1.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.GridEX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridEX1.Location = New System.Drawing.Point(0, 0)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(589, 321)
        Me.GridEX1.TabIndex = 0
        '
        'GestionaleKitBindingSource
        '
        Me.GestionaleKitBindingSource.DataMember = "GestionaleKit"
        Me.GestionaleKitBindingSource.DataSource = Me.StickerDB_ForniDataSet
        '
        'StickerDB_ForniDataSet
        '
        Me.StickerDB_ForniDataSet.DataSetName = "StickerDB_ForniDataSet"
        Me.StickerDB_ForniDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'uiPanel2
        '
        Me.uiPanel2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.False
        Me.uiPanel2.InnerContainer = Me.uiPanel2Container
        Me.uiPanel2.Location = New System.Drawing.Point(0, 327)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(591, 44)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Panel 2"
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.btnOK)
        Me.uiPanel2Container.Controls.Add(Me.btnEsci)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(589, 42)
        Me.uiPanel2Container.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Image = My.Resources.Resources.bottone_ok
        Me.btnOK.Location = New System.Drawing.Point(424, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Image = CType(resources.GetObject("btnEsci.Image"), System.Drawing.Image)
        Me.btnEsci.Location = New System.Drawing.Point(505, 10)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(75, 23)
        Me.btnEsci.TabIndex = 14
        Me.btnEsci.Text = "Esci"
        '
        'uiPanel0CaptionContainer
        '
        Me.uiPanel0CaptionContainer.Location = New System.Drawing.Point(0, 0)
        Me.uiPanel0CaptionContainer.Name = "uiPanel0CaptionContainer"
        Me.uiPanel0CaptionContainer.Panel = Me.uiPanel0
        Me.uiPanel0CaptionContainer.Size = New System.Drawing.Size(0, 0)
        Me.uiPanel0CaptionContainer.TabIndex = 5
        '
        'GestionaleKitTableAdapter
        '
        Me.GestionaleKitTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.GestionaleKitTableAdapter = Me.GestionaleKitTableAdapter
        Me.TableAdapterManager.UpdateOrder = stickerManager.StickerDB_ForniDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        '
        'frmGestioneKit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 377)
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "frmGestioneKit"
        Me.Text = "Gestione KIT"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GestionaleKitBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StickerDB_ForniDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel0CaptionContainer As Janus.Windows.UI.Dock.UIPanelCaptionContainer
    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents StickerDB_ForniDataSet As stickerManager.StickerDB_ForniDataSet
    Friend WithEvents GestionaleKitBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GestionaleKitTableAdapter As stickerManager.StickerDB_ForniDataSetTableAdapters.GestionaleKitTableAdapter
    Friend WithEvents TableAdapterManager As stickerManager.StickerDB_ForniDataSetTableAdapters.TableAdapterManager
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
End Class
