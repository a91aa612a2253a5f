<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDesvar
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
        Dim grdDesvar_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.grdDesvar = New Janus.Windows.GridEX.GridEX()
        Me.pnlDettaglio = New System.Windows.Forms.Panel()
        Me.lblChiave = New System.Windows.Forms.Label()
        Me.txtChiave = New System.Windows.Forms.TextBox()
        Me.lblCodice = New System.Windows.Forms.Label()
        Me.txtCodice = New System.Windows.Forms.TextBox()
        Me.lblLingua = New System.Windows.Forms.Label()
        Me.cmbLingua = New Janus.Windows.EditControls.UIComboBox()
        Me.lblDescrizione = New System.Windows.Forms.Label()
        Me.txtDescrizione = New System.Windows.Forms.TextBox()
        Me.lblSequenza = New System.Windows.Forms.Label()
        Me.txtSequenza = New System.Windows.Forms.TextBox()
        Me.lblNote = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.pnlComandi = New System.Windows.Forms.Panel()
        Me.btnNuovo = New Janus.Windows.EditControls.UIButton()
        Me.btnSalva = New Janus.Windows.EditControls.UIButton()
        Me.btnEsci = New Janus.Windows.EditControls.UIButton()
        CType(Me.grdDesvar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDettaglio.SuspendLayout()
        Me.pnlComandi.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDesvar
        '
        Me.grdDesvar.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdDesvar.ColumnAutoResize = True
        grdDesvar_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable Key=""DesVar"">" & _
            "<Column Key=""Chiave"" />" & _
            "<Column Key=""Codice"" />" & _
            "<Column Key=""Lingua"" />" & _
            "<Column Key=""Descrizione"" />" & _
            "<Column Key=""Sequenza"" />" & _
            "<Column Key=""Note"" />" & _
            "</RootTable></GridEXLayoutData>"
        Me.grdDesvar.DesignTimeLayout = grdDesvar_DesignTimeLayout
        Me.grdDesvar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDesvar.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdDesvar.DynamicFiltering = True
        Me.grdDesvar.GroupByBoxVisible = False
        Me.grdDesvar.Location = New System.Drawing.Point(0, 0)
        Me.grdDesvar.Name = "grdDesvar"
        Me.grdDesvar.Size = New System.Drawing.Size(760, 356)
        Me.grdDesvar.TabIndex = 0
        '
        'pnlDettaglio
        '
        Me.pnlDettaglio.Controls.Add(Me.lblChiave)
        Me.pnlDettaglio.Controls.Add(Me.txtChiave)
        Me.pnlDettaglio.Controls.Add(Me.lblCodice)
        Me.pnlDettaglio.Controls.Add(Me.txtCodice)
        Me.pnlDettaglio.Controls.Add(Me.lblLingua)
        Me.pnlDettaglio.Controls.Add(Me.cmbLingua)
        Me.pnlDettaglio.Controls.Add(Me.lblDescrizione)
        Me.pnlDettaglio.Controls.Add(Me.txtDescrizione)
        Me.pnlDettaglio.Controls.Add(Me.lblSequenza)
        Me.pnlDettaglio.Controls.Add(Me.txtSequenza)
        Me.pnlDettaglio.Controls.Add(Me.lblNote)
        Me.pnlDettaglio.Controls.Add(Me.txtNote)
        Me.pnlDettaglio.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDettaglio.Location = New System.Drawing.Point(0, 356)
        Me.pnlDettaglio.Name = "pnlDettaglio"
        Me.pnlDettaglio.Size = New System.Drawing.Size(760, 100)
        Me.pnlDettaglio.TabIndex = 1
        '
        'lblChiave
        '
        Me.lblChiave.AutoSize = True
        Me.lblChiave.Location = New System.Drawing.Point(12, 12)
        Me.lblChiave.Name = "lblChiave"
        Me.lblChiave.Size = New System.Drawing.Size(40, 13)
        Me.lblChiave.TabIndex = 0
        Me.lblChiave.Text = "Chiave"
        '
        'txtChiave
        '
        Me.txtChiave.Location = New System.Drawing.Point(84, 9)
        Me.txtChiave.MaxLength = 50
        Me.txtChiave.Name = "txtChiave"
        Me.txtChiave.Size = New System.Drawing.Size(160, 20)
        Me.txtChiave.TabIndex = 1
        '
        'lblCodice
        '
        Me.lblCodice.AutoSize = True
        Me.lblCodice.Location = New System.Drawing.Point(260, 12)
        Me.lblCodice.Name = "lblCodice"
        Me.lblCodice.Size = New System.Drawing.Size(40, 13)
        Me.lblCodice.TabIndex = 2
        Me.lblCodice.Text = "Codice"
        '
        'txtCodice
        '
        Me.txtCodice.Location = New System.Drawing.Point(310, 9)
        Me.txtCodice.MaxLength = 50
        Me.txtCodice.Name = "txtCodice"
        Me.txtCodice.Size = New System.Drawing.Size(160, 20)
        Me.txtCodice.TabIndex = 3
        '
        'lblLingua
        '
        Me.lblLingua.AutoSize = True
        Me.lblLingua.Location = New System.Drawing.Point(490, 12)
        Me.lblLingua.Name = "lblLingua"
        Me.lblLingua.Size = New System.Drawing.Size(39, 13)
        Me.lblLingua.TabIndex = 4
        Me.lblLingua.Text = "Lingua"
        '
        'cmbLingua
        '
        Me.cmbLingua.Location = New System.Drawing.Point(540, 9)
        Me.cmbLingua.Name = "cmbLingua"
        Me.cmbLingua.Size = New System.Drawing.Size(208, 21)
        Me.cmbLingua.TabIndex = 5
        '
        'lblDescrizione
        '
        Me.lblDescrizione.AutoSize = True
        Me.lblDescrizione.Location = New System.Drawing.Point(12, 41)
        Me.lblDescrizione.Name = "lblDescrizione"
        Me.lblDescrizione.Size = New System.Drawing.Size(62, 13)
        Me.lblDescrizione.TabIndex = 6
        Me.lblDescrizione.Text = "Descrizione"
        '
        'txtDescrizione
        '
        Me.txtDescrizione.Location = New System.Drawing.Point(84, 38)
        Me.txtDescrizione.MaxLength = 50
        Me.txtDescrizione.Name = "txtDescrizione"
        Me.txtDescrizione.Size = New System.Drawing.Size(386, 20)
        Me.txtDescrizione.TabIndex = 7
        '
        'lblSequenza
        '
        Me.lblSequenza.AutoSize = True
        Me.lblSequenza.Location = New System.Drawing.Point(490, 41)
        Me.lblSequenza.Name = "lblSequenza"
        Me.lblSequenza.Size = New System.Drawing.Size(55, 13)
        Me.lblSequenza.TabIndex = 8
        Me.lblSequenza.Text = "Sequenza"
        '
        'txtSequenza
        '
        Me.txtSequenza.Location = New System.Drawing.Point(556, 38)
        Me.txtSequenza.MaxLength = 9
        Me.txtSequenza.Name = "txtSequenza"
        Me.txtSequenza.Size = New System.Drawing.Size(60, 20)
        Me.txtSequenza.TabIndex = 9
        '
        'lblNote
        '
        Me.lblNote.AutoSize = True
        Me.lblNote.Location = New System.Drawing.Point(12, 70)
        Me.lblNote.Name = "lblNote"
        Me.lblNote.Size = New System.Drawing.Size(30, 13)
        Me.lblNote.TabIndex = 10
        Me.lblNote.Text = "Note"
        '
        'txtNote
        '
        Me.txtNote.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNote.Location = New System.Drawing.Point(84, 67)
        Me.txtNote.MaxLength = 255
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(664, 20)
        Me.txtNote.TabIndex = 11
        '
        'pnlComandi
        '
        Me.pnlComandi.Controls.Add(Me.btnNuovo)
        Me.pnlComandi.Controls.Add(Me.btnSalva)
        Me.pnlComandi.Controls.Add(Me.btnEsci)
        Me.pnlComandi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlComandi.Location = New System.Drawing.Point(0, 456)
        Me.pnlComandi.Name = "pnlComandi"
        Me.pnlComandi.Size = New System.Drawing.Size(760, 44)
        Me.pnlComandi.TabIndex = 2
        '
        'btnNuovo
        '
        Me.btnNuovo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNuovo.Location = New System.Drawing.Point(511, 10)
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(75, 23)
        Me.btnNuovo.TabIndex = 0
        Me.btnNuovo.Text = "Nuova"
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.Image = My.Resources.Resources.bottone_ok
        Me.btnSalva.Location = New System.Drawing.Point(592, 10)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(75, 23)
        Me.btnSalva.TabIndex = 1
        Me.btnSalva.Text = "Salva"
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Location = New System.Drawing.Point(673, 10)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(75, 23)
        Me.btnEsci.TabIndex = 2
        Me.btnEsci.Text = "Esci"
        '
        'frmDesvar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 500)
        Me.Controls.Add(Me.grdDesvar)
        Me.Controls.Add(Me.pnlDettaglio)
        Me.Controls.Add(Me.pnlComandi)
        Me.MinimumSize = New System.Drawing.Size(640, 400)
        Me.Name = "frmDesvar"
        Me.Text = "Gestione descrizioni"
        CType(Me.grdDesvar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDettaglio.ResumeLayout(False)
        Me.pnlDettaglio.PerformLayout()
        Me.pnlComandi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdDesvar As Janus.Windows.GridEX.GridEX
    Friend WithEvents pnlDettaglio As System.Windows.Forms.Panel
    Friend WithEvents lblChiave As System.Windows.Forms.Label
    Friend WithEvents txtChiave As System.Windows.Forms.TextBox
    Friend WithEvents lblCodice As System.Windows.Forms.Label
    Friend WithEvents txtCodice As System.Windows.Forms.TextBox
    Friend WithEvents lblLingua As System.Windows.Forms.Label
    Friend WithEvents cmbLingua As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents lblDescrizione As System.Windows.Forms.Label
    Friend WithEvents txtDescrizione As System.Windows.Forms.TextBox
    Friend WithEvents lblSequenza As System.Windows.Forms.Label
    Friend WithEvents txtSequenza As System.Windows.Forms.TextBox
    Friend WithEvents lblNote As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents pnlComandi As System.Windows.Forms.Panel
    Friend WithEvents btnNuovo As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnSalva As Janus.Windows.EditControls.UIButton
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
End Class
