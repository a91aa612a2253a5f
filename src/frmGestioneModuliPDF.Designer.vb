<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGestioneModuliPDF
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
        Dim grdMappa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim grdGestionale_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.pnlModulo = New System.Windows.Forms.Panel()
        Me.lblModulo = New System.Windows.Forms.Label()
        Me.cmbModulo = New Janus.Windows.EditControls.UIComboBox()
        Me.lblFormato = New System.Windows.Forms.Label()
        Me.btnCarica = New Janus.Windows.EditControls.UIButton()
        Me.grpMappa = New System.Windows.Forms.GroupBox()
        Me.grdMappa = New Janus.Windows.GridEX.GridEX()
        Me.grpGestionale = New System.Windows.Forms.GroupBox()
        Me.grdGestionale = New Janus.Windows.GridEX.GridEX()
        Me.GestionaleModuliBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pnlComandi = New System.Windows.Forms.Panel()
        Me.btnSalva = New Janus.Windows.EditControls.UIButton()
        Me.btnEsci = New Janus.Windows.EditControls.UIButton()
        Me.dlgApriPDF = New System.Windows.Forms.OpenFileDialog()
        Me.pnlModulo.SuspendLayout()
        Me.grpMappa.SuspendLayout()
        CType(Me.grdMappa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGestionale.SuspendLayout()
        CType(Me.grdGestionale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GestionaleModuliBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlComandi.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlModulo
        '
        Me.pnlModulo.Controls.Add(Me.lblModulo)
        Me.pnlModulo.Controls.Add(Me.cmbModulo)
        Me.pnlModulo.Controls.Add(Me.lblFormato)
        Me.pnlModulo.Controls.Add(Me.btnCarica)
        Me.pnlModulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlModulo.Location = New System.Drawing.Point(0, 0)
        Me.pnlModulo.Name = "pnlModulo"
        Me.pnlModulo.Size = New System.Drawing.Size(640, 40)
        Me.pnlModulo.TabIndex = 0
        '
        'lblModulo
        '
        Me.lblModulo.AutoSize = True
        Me.lblModulo.Location = New System.Drawing.Point(12, 14)
        Me.lblModulo.Name = "lblModulo"
        Me.lblModulo.Size = New System.Drawing.Size(42, 13)
        Me.lblModulo.TabIndex = 0
        Me.lblModulo.Text = "Modulo"
        '
        'cmbModulo
        '
        Me.cmbModulo.Location = New System.Drawing.Point(64, 10)
        Me.cmbModulo.Name = "cmbModulo"
        Me.cmbModulo.Size = New System.Drawing.Size(260, 21)
        Me.cmbModulo.TabIndex = 1
        '
        'lblFormato
        '
        Me.lblFormato.AutoSize = True
        Me.lblFormato.Location = New System.Drawing.Point(340, 14)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(0, 13)
        Me.lblFormato.TabIndex = 2
        '
        'btnCarica
        '
        Me.btnCarica.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCarica.Image = My.Resources.Resources.Import
        Me.btnCarica.Location = New System.Drawing.Point(500, 8)
        Me.btnCarica.Name = "btnCarica"
        Me.btnCarica.Size = New System.Drawing.Size(128, 25)
        Me.btnCarica.TabIndex = 3
        Me.btnCarica.Text = "Carica PDF..."
        '
        'grpMappa
        '
        Me.grpMappa.Controls.Add(Me.grdMappa)
        Me.grpMappa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMappa.Location = New System.Drawing.Point(0, 40)
        Me.grpMappa.Name = "grpMappa"
        Me.grpMappa.Size = New System.Drawing.Size(640, 266)
        Me.grpMappa.TabIndex = 1
        Me.grpMappa.TabStop = False
        Me.grpMappa.Text = "Campi del modulo e colonne di stampa"
        '
        'grdMappa
        '
        Me.grdMappa.ColumnAutoResize = True
        grdMappa_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable Key=""MappaModuli"">" & _
            "<Column Key=""CampoModulo"" Caption=""Campo del modulo"" EditType=""NoEdit"" Width=""300"" />" & _
            "<Column Key=""CampoInterno"" Caption=""Colonna di stampa (PrintPDF)"" EditType=""DropDownList"" Width=""300"" />" & _
            "</RootTable></GridEXLayoutData>"
        Me.grdMappa.DesignTimeLayout = grdMappa_DesignTimeLayout
        Me.grdMappa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMappa.GroupByBoxVisible = False
        Me.grdMappa.Location = New System.Drawing.Point(3, 16)
        Me.grdMappa.Name = "grdMappa"
        Me.grdMappa.Size = New System.Drawing.Size(634, 247)
        Me.grdMappa.TabIndex = 0
        '
        'grpGestionale
        '
        Me.grpGestionale.Controls.Add(Me.grdGestionale)
        Me.grpGestionale.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpGestionale.Location = New System.Drawing.Point(0, 306)
        Me.grpGestionale.Name = "grpGestionale"
        Me.grpGestionale.Size = New System.Drawing.Size(640, 150)
        Me.grpGestionale.TabIndex = 2
        Me.grpGestionale.TabStop = False
        Me.grpGestionale.Text = "Codici del gestionale per stabilimento"
        '
        'grdGestionale
        '
        Me.grdGestionale.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdGestionale.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdGestionale.ColumnAutoResize = True
        Me.grdGestionale.DataSource = Me.GestionaleModuliBindingSource
        grdGestionale_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable Key=""GestionaleModuli"">" & _
            "<Column Key=""IDModulo"" Visible=""False"" />" & _
            "<Column Key=""IDStabilimento"" Caption=""Stabilimento"" Width=""200"" />" & _
            "<Column Key=""CodiceSemplice"" Caption=""Codice semplice"" Width=""200"" />" & _
            "<Column Key=""CodiceConKit"" Caption=""Codice con kit"" Width=""200"" />" & _
            "</RootTable></GridEXLayoutData>"
        Me.grdGestionale.DesignTimeLayout = grdGestionale_DesignTimeLayout
        Me.grdGestionale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdGestionale.GroupByBoxVisible = False
        Me.grdGestionale.Location = New System.Drawing.Point(3, 16)
        Me.grdGestionale.Name = "grdGestionale"
        Me.grdGestionale.Size = New System.Drawing.Size(634, 131)
        Me.grdGestionale.TabIndex = 0
        '
        'GestionaleModuliBindingSource
        '
        Me.GestionaleModuliBindingSource.DataSource = GetType(stickerManager.GestionaleModuli)
        '
        'pnlComandi
        '
        Me.pnlComandi.Controls.Add(Me.btnSalva)
        Me.pnlComandi.Controls.Add(Me.btnEsci)
        Me.pnlComandi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlComandi.Location = New System.Drawing.Point(0, 456)
        Me.pnlComandi.Name = "pnlComandi"
        Me.pnlComandi.Size = New System.Drawing.Size(640, 44)
        Me.pnlComandi.TabIndex = 3
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.Image = My.Resources.Resources.bottone_ok
        Me.btnSalva.Location = New System.Drawing.Point(472, 10)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(75, 23)
        Me.btnSalva.TabIndex = 0
        Me.btnSalva.Text = "Salva"
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Location = New System.Drawing.Point(553, 10)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(75, 23)
        Me.btnEsci.TabIndex = 1
        Me.btnEsci.Text = "Esci"
        '
        'dlgApriPDF
        '
        Me.dlgApriPDF.Filter = "Moduli PDF (*.pdf)|*.pdf|Tutti i file (*.*)|*.*"
        Me.dlgApriPDF.Title = "Carica modulo PDF"
        '
        'frmGestioneModuliPDF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 500)
        Me.Controls.Add(Me.grpMappa)
        Me.Controls.Add(Me.pnlModulo)
        Me.Controls.Add(Me.grpGestionale)
        Me.Controls.Add(Me.pnlComandi)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 400)
        Me.Name = "frmGestioneModuliPDF"
        Me.ShowInTaskbar = False
        Me.Text = "Moduli PDF e mappa dei campi"
        Me.pnlModulo.ResumeLayout(False)
        Me.pnlModulo.PerformLayout()
        Me.grpMappa.ResumeLayout(False)
        CType(Me.grdMappa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGestionale.ResumeLayout(False)
        CType(Me.grdGestionale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GestionaleModuliBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlComandi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlModulo As System.Windows.Forms.Panel
    Friend WithEvents lblModulo As System.Windows.Forms.Label
    Friend WithEvents cmbModulo As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents lblFormato As System.Windows.Forms.Label
    Friend WithEvents btnCarica As Janus.Windows.EditControls.UIButton
    Friend WithEvents grpMappa As System.Windows.Forms.GroupBox
    Friend WithEvents grdMappa As Janus.Windows.GridEX.GridEX
    Friend WithEvents grpGestionale As System.Windows.Forms.GroupBox
    Friend WithEvents grdGestionale As Janus.Windows.GridEX.GridEX
    Friend WithEvents GestionaleModuliBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents pnlComandi As System.Windows.Forms.Panel
    Friend WithEvents btnSalva As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
    Friend WithEvents dlgApriPDF As System.Windows.Forms.OpenFileDialog
End Class
