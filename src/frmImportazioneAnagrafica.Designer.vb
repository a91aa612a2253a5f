<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportazioneAnagrafica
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
        Me.VisualStyleManager1 = New Janus.Windows.Common.VisualStyleManager(Me.components)
        Me.uiPanelMessage = New System.Windows.Forms.Panel()
        Me.lblStato = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uiPanelBottini = New System.Windows.Forms.Panel()
        Me.btnImporta = New Janus.Windows.EditControls.UIButton()
        Me.btnEsci = New Janus.Windows.EditControls.UIButton()
        Me.uiPanelMessage.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiPanelBottini.SuspendLayout()
        Me.SuspendLayout()
        '
        'VisualStyleManager1
        '
        JanusColorScheme1.HighlightTextColor = System.Drawing.SystemColors.HighlightText
        JanusColorScheme1.Name = "Office2007"
        JanusColorScheme1.Office2007CustomColor = System.Drawing.Color.Empty
        JanusColorScheme1.VisualStyle = Janus.Windows.Common.VisualStyle.Office2007
        Me.VisualStyleManager1.ColorSchemes.Add(JanusColorScheme1)
        '
        'uiPanelMessage
        '
        Me.uiPanelMessage.BackColor = System.Drawing.Color.White
        Me.uiPanelMessage.Controls.Add(Me.lblStato)
        Me.uiPanelMessage.Controls.Add(Me.PictureBox1)
        Me.uiPanelMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uiPanelMessage.Location = New System.Drawing.Point(0, 0)
        Me.uiPanelMessage.Name = "uiPanelMessage"
        Me.uiPanelMessage.Size = New System.Drawing.Size(440, 104)
        Me.uiPanelMessage.TabIndex = 0
        '
        'lblStato
        '
        Me.lblStato.BackColor = System.Drawing.Color.Transparent
        Me.lblStato.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStato.Location = New System.Drawing.Point(76, 12)
        Me.lblStato.Name = "lblStato"
        Me.lblStato.Size = New System.Drawing.Size(352, 80)
        Me.lblStato.TabIndex = 1
        Me.lblStato.Text = "Premere Importa per aggiornare l'anagrafica degli articoli."
        Me.lblStato.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Import
        Me.PictureBox1.Location = New System.Drawing.Point(16, 28)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'uiPanelBottini
        '
        Me.uiPanelBottini.Controls.Add(Me.btnImporta)
        Me.uiPanelBottini.Controls.Add(Me.btnEsci)
        Me.uiPanelBottini.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uiPanelBottini.Location = New System.Drawing.Point(0, 104)
        Me.uiPanelBottini.Name = "uiPanelBottini"
        Me.uiPanelBottini.Size = New System.Drawing.Size(440, 48)
        Me.uiPanelBottini.TabIndex = 1
        '
        'btnImporta
        '
        Me.btnImporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImporta.Image = My.Resources.Resources.bottone_ok
        Me.btnImporta.Location = New System.Drawing.Point(232, 8)
        Me.btnImporta.Name = "btnImporta"
        Me.btnImporta.Size = New System.Drawing.Size(96, 32)
        Me.btnImporta.TabIndex = 0
        Me.btnImporta.Text = "Importa"
        Me.btnImporta.VisualStyleManager = Me.VisualStyleManager1
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnEsci.Image = My.Resources.Resources.button_cancel_24
        Me.btnEsci.Location = New System.Drawing.Point(334, 8)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(96, 32)
        Me.btnEsci.TabIndex = 1
        Me.btnEsci.Text = "Esci"
        Me.btnEsci.VisualStyleManager = Me.VisualStyleManager1
        '
        'frmImportazioneAnagrafica
        '
        Me.AcceptButton = Me.btnImporta
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(440, 152)
        Me.Controls.Add(Me.uiPanelMessage)
        Me.Controls.Add(Me.uiPanelBottini)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportazioneAnagrafica"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Importazione anagrafiche articoli"
        Me.uiPanelMessage.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiPanelBottini.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents VisualStyleManager1 As Janus.Windows.Common.VisualStyleManager
    Friend WithEvents uiPanelMessage As System.Windows.Forms.Panel
    Friend WithEvents lblStato As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents uiPanelBottini As System.Windows.Forms.Panel
    Friend WithEvents btnImporta As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
End Class
