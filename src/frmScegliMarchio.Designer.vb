<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScegliMarchio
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
        Me.uiPanelSelezione = New System.Windows.Forms.Panel()
        Me.lblSelezione = New System.Windows.Forms.Label()
        Me.flpValori = New System.Windows.Forms.FlowLayoutPanel()
        Me.uiPanelBottini = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.uiPanelSelezione.SuspendLayout()
        Me.uiPanelBottini.SuspendLayout()
        Me.SuspendLayout()
        '
        'uiPanelSelezione
        '
        Me.uiPanelSelezione.BackColor = System.Drawing.Color.White
        Me.uiPanelSelezione.Controls.Add(Me.lblSelezione)
        Me.uiPanelSelezione.Dock = System.Windows.Forms.DockStyle.Top
        Me.uiPanelSelezione.Location = New System.Drawing.Point(0, 0)
        Me.uiPanelSelezione.Name = "uiPanelSelezione"
        Me.uiPanelSelezione.Padding = New System.Windows.Forms.Padding(8)
        Me.uiPanelSelezione.Size = New System.Drawing.Size(480, 56)
        Me.uiPanelSelezione.TabIndex = 0
        '
        'lblSelezione
        '
        Me.lblSelezione.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelezione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSelezione.Location = New System.Drawing.Point(8, 8)
        Me.lblSelezione.Name = "lblSelezione"
        Me.lblSelezione.Size = New System.Drawing.Size(464, 40)
        Me.lblSelezione.TabIndex = 0
        Me.lblSelezione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flpValori
        '
        Me.flpValori.AutoScroll = True
        Me.flpValori.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpValori.Location = New System.Drawing.Point(0, 56)
        Me.flpValori.Name = "flpValori"
        Me.flpValori.Padding = New System.Windows.Forms.Padding(6)
        Me.flpValori.Size = New System.Drawing.Size(480, 280)
        Me.flpValori.TabIndex = 1
        '
        'uiPanelBottini
        '
        Me.uiPanelBottini.Controls.Add(Me.btnAnnulla)
        Me.uiPanelBottini.Controls.Add(Me.btnOK)
        Me.uiPanelBottini.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uiPanelBottini.Location = New System.Drawing.Point(0, 336)
        Me.uiPanelBottini.Name = "uiPanelBottini"
        Me.uiPanelBottini.Size = New System.Drawing.Size(480, 48)
        Me.uiPanelBottini.TabIndex = 2
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAnnulla.Image = My.Resources.Resources.button_cancel_24
        Me.btnAnnulla.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnnulla.Location = New System.Drawing.Point(378, 8)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(90, 32)
        Me.btnAnnulla.TabIndex = 1
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Image = My.Resources.Resources.bottone_ok
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(282, 8)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 32)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'frmScegliMarchio
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAnnulla
        Me.ClientSize = New System.Drawing.Size(480, 384)
        Me.Controls.Add(Me.flpValori)
        Me.Controls.Add(Me.uiPanelSelezione)
        Me.Controls.Add(Me.uiPanelBottini)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScegliMarchio"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Selezione valori"
        Me.uiPanelSelezione.ResumeLayout(False)
        Me.uiPanelBottini.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uiPanelSelezione As System.Windows.Forms.Panel
    Friend WithEvents lblSelezione As System.Windows.Forms.Label
    Friend WithEvents flpValori As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents uiPanelBottini As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
End Class
