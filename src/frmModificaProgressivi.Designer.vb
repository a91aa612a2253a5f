<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmModificaProgressivi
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
        Dim grdMatricole_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.grdMatricole = New Janus.Windows.GridEX.GridEX()
        Me.pnlContatore = New System.Windows.Forms.Panel()
        Me.lblChiaveArticolo = New System.Windows.Forms.Label()
        Me.txtChiaveArticolo = New System.Windows.Forms.TextBox()
        Me.lblSettimana = New System.Windows.Forms.Label()
        Me.nudSettimana = New System.Windows.Forms.NumericUpDown()
        Me.lblAnno = New System.Windows.Forms.Label()
        Me.txtAnno = New System.Windows.Forms.TextBox()
        Me.lblContatore = New System.Windows.Forms.Label()
        Me.nudContatore = New System.Windows.Forms.NumericUpDown()
        Me.btnImposta = New Janus.Windows.EditControls.UIButton()
        Me.pnlComandi = New System.Windows.Forms.Panel()
        Me.btnEsci = New Janus.Windows.EditControls.UIButton()
        CType(Me.grdMatricole, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContatore.SuspendLayout()
        CType(Me.nudSettimana, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudContatore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlComandi.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdMatricole
        '
        Me.grdMatricole.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdMatricole.ColumnAutoResize = True
        grdMatricole_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable Key=""Matricole"">" & _
            "<Column Key=""ChiaveArticolo"" Caption=""Articolo"" />" & _
            "<Column Key=""NumeroSettimana"" Caption=""Settimana"" />" & _
            "<Column Key=""Anno"" Caption=""Anno"" />" & _
            "<Column Key=""Contatore"" Caption=""Contatore"" />" & _
            "</RootTable></GridEXLayoutData>"
        Me.grdMatricole.DesignTimeLayout = grdMatricole_DesignTimeLayout
        Me.grdMatricole.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdMatricole.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.grdMatricole.DynamicFiltering = True
        Me.grdMatricole.GroupByBoxVisible = False
        Me.grdMatricole.Location = New System.Drawing.Point(0, 0)
        Me.grdMatricole.Name = "grdMatricole"
        Me.grdMatricole.Size = New System.Drawing.Size(600, 320)
        Me.grdMatricole.TabIndex = 0
        '
        'pnlContatore
        '
        Me.pnlContatore.Controls.Add(Me.lblChiaveArticolo)
        Me.pnlContatore.Controls.Add(Me.txtChiaveArticolo)
        Me.pnlContatore.Controls.Add(Me.lblSettimana)
        Me.pnlContatore.Controls.Add(Me.nudSettimana)
        Me.pnlContatore.Controls.Add(Me.lblAnno)
        Me.pnlContatore.Controls.Add(Me.txtAnno)
        Me.pnlContatore.Controls.Add(Me.lblContatore)
        Me.pnlContatore.Controls.Add(Me.nudContatore)
        Me.pnlContatore.Controls.Add(Me.btnImposta)
        Me.pnlContatore.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlContatore.Location = New System.Drawing.Point(0, 320)
        Me.pnlContatore.Name = "pnlContatore"
        Me.pnlContatore.Size = New System.Drawing.Size(600, 70)
        Me.pnlContatore.TabIndex = 1
        '
        'lblChiaveArticolo
        '
        Me.lblChiaveArticolo.AutoSize = True
        Me.lblChiaveArticolo.Location = New System.Drawing.Point(12, 12)
        Me.lblChiaveArticolo.Name = "lblChiaveArticolo"
        Me.lblChiaveArticolo.Size = New System.Drawing.Size(42, 13)
        Me.lblChiaveArticolo.TabIndex = 0
        Me.lblChiaveArticolo.Text = "Articolo"
        '
        'txtChiaveArticolo
        '
        Me.txtChiaveArticolo.Location = New System.Drawing.Point(72, 9)
        Me.txtChiaveArticolo.MaxLength = 50
        Me.txtChiaveArticolo.Name = "txtChiaveArticolo"
        Me.txtChiaveArticolo.Size = New System.Drawing.Size(180, 20)
        Me.txtChiaveArticolo.TabIndex = 1
        '
        'lblSettimana
        '
        Me.lblSettimana.AutoSize = True
        Me.lblSettimana.Location = New System.Drawing.Point(268, 12)
        Me.lblSettimana.Name = "lblSettimana"
        Me.lblSettimana.Size = New System.Drawing.Size(54, 13)
        Me.lblSettimana.TabIndex = 2
        Me.lblSettimana.Text = "Settimana"
        '
        'nudSettimana
        '
        Me.nudSettimana.Location = New System.Drawing.Point(332, 9)
        Me.nudSettimana.Maximum = New Decimal(New Integer() {53, 0, 0, 0})
        Me.nudSettimana.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSettimana.Name = "nudSettimana"
        Me.nudSettimana.Size = New System.Drawing.Size(50, 20)
        Me.nudSettimana.TabIndex = 3
        Me.nudSettimana.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblAnno
        '
        Me.lblAnno.AutoSize = True
        Me.lblAnno.Location = New System.Drawing.Point(400, 12)
        Me.lblAnno.Name = "lblAnno"
        Me.lblAnno.Size = New System.Drawing.Size(32, 13)
        Me.lblAnno.TabIndex = 4
        Me.lblAnno.Text = "Anno"
        '
        'txtAnno
        '
        Me.txtAnno.Location = New System.Drawing.Point(440, 9)
        Me.txtAnno.MaxLength = 4
        Me.txtAnno.Name = "txtAnno"
        Me.txtAnno.Size = New System.Drawing.Size(50, 20)
        Me.txtAnno.TabIndex = 5
        '
        'lblContatore
        '
        Me.lblContatore.AutoSize = True
        Me.lblContatore.Location = New System.Drawing.Point(12, 42)
        Me.lblContatore.Name = "lblContatore"
        Me.lblContatore.Size = New System.Drawing.Size(53, 13)
        Me.lblContatore.TabIndex = 6
        Me.lblContatore.Text = "Contatore"
        '
        'nudContatore
        '
        Me.nudContatore.Location = New System.Drawing.Point(72, 39)
        Me.nudContatore.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.nudContatore.Name = "nudContatore"
        Me.nudContatore.Size = New System.Drawing.Size(100, 20)
        Me.nudContatore.TabIndex = 7
        '
        'btnImposta
        '
        Me.btnImposta.Enabled = False
        Me.btnImposta.Image = My.Resources.Resources.bottone_ok
        Me.btnImposta.Location = New System.Drawing.Point(190, 37)
        Me.btnImposta.Name = "btnImposta"
        Me.btnImposta.Size = New System.Drawing.Size(130, 23)
        Me.btnImposta.TabIndex = 8
        Me.btnImposta.Text = "Imposta contatore"
        '
        'pnlComandi
        '
        Me.pnlComandi.Controls.Add(Me.btnEsci)
        Me.pnlComandi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlComandi.Location = New System.Drawing.Point(0, 390)
        Me.pnlComandi.Name = "pnlComandi"
        Me.pnlComandi.Size = New System.Drawing.Size(600, 44)
        Me.pnlComandi.TabIndex = 2
        '
        'btnEsci
        '
        Me.btnEsci.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEsci.Location = New System.Drawing.Point(513, 10)
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(75, 23)
        Me.btnEsci.TabIndex = 0
        Me.btnEsci.Text = "Esci"
        '
        'frmModificaProgressivi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnEsci
        Me.ClientSize = New System.Drawing.Size(600, 434)
        Me.Controls.Add(Me.grdMatricole)
        Me.Controls.Add(Me.pnlContatore)
        Me.Controls.Add(Me.pnlComandi)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(540, 300)
        Me.Name = "frmModificaProgressivi"
        Me.ShowInTaskbar = False
        Me.Text = "Contatori matricole"
        CType(Me.grdMatricole, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContatore.ResumeLayout(False)
        Me.pnlContatore.PerformLayout()
        CType(Me.nudSettimana, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudContatore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlComandi.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdMatricole As Janus.Windows.GridEX.GridEX
    Friend WithEvents pnlContatore As System.Windows.Forms.Panel
    Friend WithEvents lblChiaveArticolo As System.Windows.Forms.Label
    Friend WithEvents txtChiaveArticolo As System.Windows.Forms.TextBox
    Friend WithEvents lblSettimana As System.Windows.Forms.Label
    Friend WithEvents nudSettimana As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblAnno As System.Windows.Forms.Label
    Friend WithEvents txtAnno As System.Windows.Forms.TextBox
    Friend WithEvents lblContatore As System.Windows.Forms.Label
    Friend WithEvents nudContatore As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnImposta As Janus.Windows.EditControls.UIButton
    Friend WithEvents pnlComandi As System.Windows.Forms.Panel
    Friend WithEvents btnEsci As Janus.Windows.EditControls.UIButton
End Class
