<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatiArticoloNuovo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatiArticoloNuovo))
        Dim JanusColorScheme1 As Janus.Windows.Common.JanusColorScheme = New Janus.Windows.Common.JanusColorScheme()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiPanelBottini = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanelBottiniContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.btnAnnulla = New Janus.Windows.EditControls.UIButton()
        Me.btnOK = New Janus.Windows.EditControls.UIButton()
        Me.uiPanelMessage = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanelMessageContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.txtCodiceBase = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkSpeciale = New System.Windows.Forms.CheckBox()
        Me.txtCodNuovo = New System.Windows.Forms.TextBox()
        Me.txtCodVecchio = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiPanelBottini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelBottini.SuspendLayout()
        Me.uiPanelBottiniContainer.SuspendLayout()
        CType(Me.uiPanelMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelMessage.SuspendLayout()
        Me.uiPanelMessageContainer.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblMsg, "lblMsg")
        Me.lblMsg.Name = "lblMsg"
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Scheme0"
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        Me.VisualStyleManager1.DefaultColorScheme = "Scheme0"
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.DefaultPanelSettings.AutoHideButtonVisible = CType(resources.GetObject("UiPanelManager1.DefaultPanelSettings.AutoHideButtonVisible"), Boolean)
        Me.UiPanelManager1.DefaultPanelSettings.BorderCaption = CType(resources.GetObject("UiPanelManager1.DefaultPanelSettings.BorderCaption"), Boolean)
        Me.UiPanelManager1.DefaultPanelSettings.BorderPanel = False
        Me.UiPanelManager1.DefaultPanelSettings.CloseButtonVisible = CType(resources.GetObject("UiPanelManager1.DefaultPanelSettings.CloseButtonVisible"), Boolean)
        Me.UiPanelManager1.SplitterSize = 0
        Me.UiPanelManager1.VisualStyleManager = Me.VisualStyleManager1
        Me.uiPanelBottini.Id = New System.Guid("dd2d4b7c-50e9-41af-a674-0bcc101e0be0")
        Me.UiPanelManager1.Panels.Add(Me.uiPanelBottini)
        Me.uiPanelMessage.Id = New System.Guid("d276b376-abde-484b-91f2-edf3e9d31963")
        Me.UiPanelManager1.Panels.Add(Me.uiPanelMessage)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("d276b376-abde-484b-91f2-edf3e9d31963"), Janus.Windows.UI.Dock.PanelDockStyle.Top, New System.Drawing.Size(414, 230), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("dd2d4b7c-50e9-41af-a674-0bcc101e0be0"), Janus.Windows.UI.Dock.PanelDockStyle.Bottom, New System.Drawing.Size(414, 48), True)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("dd2d4b7c-50e9-41af-a674-0bcc101e0be0"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("d276b376-abde-484b-91f2-edf3e9d31963"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiPanelBottini
        '
        Me.uiPanelBottini.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanelBottini.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseCustomInnerAreaStyles
        Me.uiPanelBottini.InnerContainer = Me.uiPanelBottiniContainer
        resources.ApplyResources(Me.uiPanelBottini, "uiPanelBottini")
        Me.uiPanelBottini.Name = "uiPanelBottini"
        '
        'uiPanelBottiniContainer
        '
        Me.uiPanelBottiniContainer.Controls.Add(Me.btnAnnulla)
        Me.uiPanelBottiniContainer.Controls.Add(Me.btnOK)
        resources.ApplyResources(Me.uiPanelBottiniContainer, "uiPanelBottiniContainer")
        Me.uiPanelBottiniContainer.Name = "uiPanelBottiniContainer"
        '
        'btnAnnulla
        '
        resources.ApplyResources(Me.btnAnnulla, "btnAnnulla")
        Me.btnAnnulla.Image = My.Resources.Resources.button_cancel_24
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnOK
        '
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Image = My.Resources.Resources.bottone_ok
        Me.btnOK.Name = "btnOK"
        Me.btnOK.VisualStyleManager = Me.VisualStyleManager1
        '
        'uiPanelMessage
        '
        Me.uiPanelMessage.CaptionVisible = Janus.Windows.UI.InheritableBoolean.[False]
        Me.uiPanelMessage.InnerAreaStyle = Janus.Windows.UI.Dock.PanelInnerAreaStyle.UseCustomInnerAreaStyles
        Me.uiPanelMessage.InnerContainer = Me.uiPanelMessageContainer
        resources.ApplyResources(Me.uiPanelMessage, "uiPanelMessage")
        Me.uiPanelMessage.Name = "uiPanelMessage"
        '
        'uiPanelMessageContainer
        '
        Me.uiPanelMessageContainer.Controls.Add(Me.txtCodiceBase)
        Me.uiPanelMessageContainer.Controls.Add(Me.Label3)
        Me.uiPanelMessageContainer.Controls.Add(Me.chkSpeciale)
        Me.uiPanelMessageContainer.Controls.Add(Me.txtCodNuovo)
        Me.uiPanelMessageContainer.Controls.Add(Me.txtCodVecchio)
        Me.uiPanelMessageContainer.Controls.Add(Me.Label2)
        Me.uiPanelMessageContainer.Controls.Add(Me.Label1)
        Me.uiPanelMessageContainer.Controls.Add(Me.lblMsg)
        Me.uiPanelMessageContainer.Controls.Add(Me.PictureBox1)
        resources.ApplyResources(Me.uiPanelMessageContainer, "uiPanelMessageContainer")
        Me.uiPanelMessageContainer.Name = "uiPanelMessageContainer"
        '
        'txtCodiceBase
        '
        resources.ApplyResources(Me.txtCodiceBase, "txtCodiceBase")
        Me.txtCodiceBase.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodiceBase.Name = "txtCodiceBase"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'chkSpeciale
        '
        resources.ApplyResources(Me.chkSpeciale, "chkSpeciale")
        Me.chkSpeciale.BackColor = System.Drawing.Color.Transparent
        Me.chkSpeciale.Name = "chkSpeciale"
        Me.chkSpeciale.UseVisualStyleBackColor = False
        '
        'txtCodNuovo
        '
        resources.ApplyResources(Me.txtCodNuovo, "txtCodNuovo")
        Me.txtCodNuovo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodNuovo.Name = "txtCodNuovo"
        '
        'txtCodVecchio
        '
        resources.ApplyResources(Me.txtCodVecchio, "txtCodVecchio")
        Me.txtCodVecchio.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCodVecchio.Name = "txtCodVecchio"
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
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.NuovoArticolo
        Me.PictureBox1.InitialImage = My.Resources.Resources.occhio_al_messaggio
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmDatiArticoloNuovo
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.uiPanelMessage)
        Me.Controls.Add(Me.uiPanelBottini)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmDatiArticoloNuovo"
        Me.TopMost = True
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiPanelBottini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelBottini.ResumeLayout(False)
        Me.uiPanelBottiniContainer.ResumeLayout(False)
        CType(Me.uiPanelMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelMessage.ResumeLayout(False)
        Me.uiPanelMessageContainer.ResumeLayout(False)
        Me.uiPanelMessageContainer.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents uiPanelMessage As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanelMessageContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanelBottini As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanelBottiniContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents btnOK As Janus.Windows.EditControls.UIButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtCodNuovo As System.Windows.Forms.TextBox
    Friend WithEvents txtCodVecchio As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodiceBase As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkSpeciale As System.Windows.Forms.CheckBox
    Friend WithEvents btnAnnulla As Janus.Windows.EditControls.UIButton
End Class
