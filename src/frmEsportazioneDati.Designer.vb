<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEsportazioneDati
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
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanel0 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.cmbQuery = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.uiPanel2 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel2Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnEsporta = New Janus.Windows.EditControls.UIButton()
        Me.uiPanel1 = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel1Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridEXExporter1 = New Janus.Windows.GridEX.Export.GridEXExporter(Me.components)
        Me.xlsSaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.grdQuery = New Janus.Windows.GridEX.GridEX()
        Me.FilterEditor1 = New Janus.Windows.FilterEditor.FilterEditor()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel0.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel2.SuspendLayout()
        Me.uiPanel2Container.SuspendLayout()
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanel1.SuspendLayout()
        Me.uiPanel1Container.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.grdQuery, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Scheme0"
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2003
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        Me.VisualStyleManager1.DefaultColorScheme = "Scheme0"
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiPanel0.Id = New System.Guid("e7f00f11-a2f1-487e-bcdf-eed974137354")
        Me.UiPanelManager1.Panels.Add(Me.uiPanel0)
        Me.uiPanel2.Id = New System.Guid("17463fe2-acbe-44c8-9f0a-12c5a9e6a425")
        Me.UiPanelManager1.Panels.Add(Me.uiPanel2)
        Me.uiPanel1.Id = New System.Guid("4dc1cf99-18a5-46b8-a951-4c35f08f2008")
        Me.UiPanelManager1.Panels.Add(Me.uiPanel1)
        '
        'Design Time Panel Info:
        '
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("e7f00f11-a2f1-487e-bcdf-eed974137354"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(776, 49), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("4dc1cf99-18a5-46b8-a951-4c35f08f2008"), Janus.Windows.UI.Dock.PanelDockStyle.Fill, New System.Drawing.Size(776, 341), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("17463fe2-acbe-44c8-9f0a-12c5a9e6a425"), Janus.Windows.UI.Dock.PanelDockStyle.Bottom, New System.Drawing.Size(776, 55), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("e7f00f11-a2f1-487e-bcdf-eed974137354"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("17463fe2-acbe-44c8-9f0a-12c5a9e6a425"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("4dc1cf99-18a5-46b8-a951-4c35f08f2008"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanel0
        '
        Me.uiPanel0.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel0.InnerContainer = Me.uiPanel0Container
        Me.uiPanel0.Location = New System.Drawing.Point(3, 3)
        Me.uiPanel0.Name = "uiPanel0"
        Me.uiPanel0.Size = New System.Drawing.Size(776, 49)
        Me.uiPanel0.TabIndex = 4
        Me.uiPanel0.Text = "Panel 0"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.cmbQuery)
        Me.uiPanel0Container.Controls.Add(Me.Label1)
        Me.uiPanel0Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel0Container.Name = "uiPanel0Container"
        Me.uiPanel0Container.Size = New System.Drawing.Size(774, 43)
        Me.uiPanel0Container.TabIndex = 0
        '
        'cmbQuery
        '
        Me.cmbQuery.DisplayMember = "Descrizione"
        Me.cmbQuery.FormattingEnabled = True
        Me.cmbQuery.Location = New System.Drawing.Point(105, 10)
        Me.cmbQuery.Name = "cmbQuery"
        Me.cmbQuery.Size = New System.Drawing.Size(660, 21)
        Me.cmbQuery.TabIndex = 2
        Me.cmbQuery.ValueMember = "Query"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Tipo Esportazione"
        '
        'uiPanel2
        '
        Me.uiPanel2.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel2.InnerContainer = Me.uiPanel2Container
        Me.uiPanel2.Location = New System.Drawing.Point(3, 393)
        Me.uiPanel2.Name = "uiPanel2"
        Me.uiPanel2.Size = New System.Drawing.Size(776, 55)
        Me.uiPanel2.TabIndex = 4
        Me.uiPanel2.Text = "Panel 2"
        '
        'uiPanel2Container
        '
        Me.uiPanel2Container.Controls.Add(Me.btnEsporta)
        Me.uiPanel2Container.Location = New System.Drawing.Point(1, 5)
        Me.uiPanel2Container.Name = "uiPanel2Container"
        Me.uiPanel2Container.Size = New System.Drawing.Size(774, 49)
        Me.uiPanel2Container.TabIndex = 0
        '
        'btnEsporta
        '
        Me.btnEsporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsporta.Location = New System.Drawing.Point(605, 10)
        Me.btnEsporta.Name = "btnEsporta"
        Me.btnEsporta.Size = New System.Drawing.Size(155, 30)
        Me.btnEsporta.TabIndex = 0
        Me.btnEsporta.Text = "Esporta Tabella"
        '
        'uiPanel1
        '
        Me.uiPanel1.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanel1.InnerContainer = Me.uiPanel1Container
        Me.uiPanel1.Location = New System.Drawing.Point(3, 52)
        Me.uiPanel1.Name = "uiPanel1"
        Me.uiPanel1.Size = New System.Drawing.Size(776, 341)
        Me.uiPanel1.TabIndex = 4
        Me.uiPanel1.Text = "Panel 1"
        '
        'uiPanel1Container
        '
        Me.uiPanel1Container.Controls.Add(Me.SplitContainer1)
        Me.uiPanel1Container.Location = New System.Drawing.Point(1, 1)
        Me.uiPanel1Container.Name = "uiPanel1Container"
        Me.uiPanel1Container.Size = New System.Drawing.Size(774, 339)
        Me.uiPanel1Container.TabIndex = 0
        '
        'GridEXExporter1
        '
        Me.GridEXExporter1.SheetName = "Esportazione"
        Me.GridEXExporter1.GridEX = Me.grdQuery
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.FilterEditor1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.grdQuery)
        Me.SplitContainer1.Size = New System.Drawing.Size(774, 339)
        Me.SplitContainer1.SplitterDistance = 82
        Me.SplitContainer1.TabIndex = 3
        '
        'grdQuery
        '
        Me.grdQuery.DataSource = Me.BindingSource1
        Me.grdQuery.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdQuery.DynamicFiltering = True
        Me.grdQuery.Location = New System.Drawing.Point(0, 0)
        Me.grdQuery.Name = "grdQuery"
        Me.grdQuery.Size = New System.Drawing.Size(774, 253)
        Me.grdQuery.TabIndex = 2
        Me.grdQuery.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
        Me.grdQuery.VisualStyleManager = Me.VisualStyleManager1
        '
        'FilterEditor1
        '
        Me.FilterEditor1.AutoApply = True
        Me.FilterEditor1.BackColor = System.Drawing.Color.Transparent
        Me.FilterEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FilterEditor1.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseTabPageFormatStyle
        Me.FilterEditor1.Location = New System.Drawing.Point(0, 0)
        Me.FilterEditor1.MinSize = New System.Drawing.Size(0, 0)
        Me.FilterEditor1.Name = "FilterEditor1"
        Me.FilterEditor1.ScrollMode = Janus.Windows.UI.Dock.ScrollMode.AutoHide
        Me.FilterEditor1.ScrollStep = 15
        Me.FilterEditor1.Size = New System.Drawing.Size(774, 82)
        Me.FilterEditor1.SourceControl = Me.grdQuery
        Me.FilterEditor1.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmEsportazioneDati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 451)
        Me.Controls.Add(Me.uiPanel1)
        Me.Controls.Add(Me.uiPanel2)
        Me.Controls.Add(Me.uiPanel0)
        Me.Name = "frmEsportazioneDati"
        Me.Text = "Esportazione Dati"
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanel0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel0.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        Me.uiPanel0Container.PerformLayout()
        CType(Me.uiPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel2.ResumeLayout(False)
        Me.uiPanel2Container.ResumeLayout(False)
        CType(Me.uiPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanel1.ResumeLayout(False)
        Me.uiPanel1Container.ResumeLayout(False)
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.grdQuery, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel1Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel2Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel0 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GridEXExporter1 As Janus.Windows.GridEX.Export.GridEXExporter
    Friend WithEvents cmbQuery As System.Windows.Forms.ComboBox
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents btnEsporta As Janus.Windows.EditControls.UIButton
    Friend WithEvents xlsSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents FilterEditor1 As Janus.Windows.FilterEditor.FilterEditor
    Friend WithEvents grdQuery As Janus.Windows.GridEX.GridEX
End Class
