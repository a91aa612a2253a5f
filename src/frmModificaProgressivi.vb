Imports log4net

''' <summary>
''' Contatori delle matricole per articolo, settimana e anno (tabella Matricole). Il contatore è la
''' prossima matricola che getMatricola assegnerà all'articolo in quella settimana. Si cambia solo
''' con setMatricolaSeMinore, che lo porta al valore indicato se quello presente è minore: un valore
''' più basso viene rifiutato e il contatore resta com'era.
''' </summary>
Public Class frmModificaProgressivi
    Private Shared ReadOnly logger As ILog = LogManager.GetLogger("ModificaProgressivi")

    Private Sub frmModificaProgressivi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        caricaContatori()
    End Sub

    ''' <summary>
    ''' Matricole non ha chiave primaria, quindi LINQ to SQL la legge soltanto; a ogni lettura un
    ''' contesto nuovo.
    ''' </summary>
    Private Function caricaContatori() As List(Of Matricole)
        Dim ctx As New ContatoriMatricoleDataContext
        Dim elenco As List(Of Matricole) = (From m In ctx.Matricole Order By m.ChiaveArticolo, m.Anno, m.NumeroSettimana Select m).ToList
        grdMatricole.DataSource = elenco
        Return elenco
    End Function

    Private Sub grdMatricole_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMatricole.DoubleClick
        Dim riga As Janus.Windows.GridEX.GridEXRow = grdMatricole.GetRow()
        If riga Is Nothing OrElse riga.DataRow Is Nothing Then Exit Sub
        Dim m As Matricole = DirectCast(riga.DataRow, Matricole)
        txtChiaveArticolo.Text = m.ChiaveArticolo
        txtAnno.Text = m.Anno
        nudSettimana.Value = Math.Min(Math.Max(m.NumeroSettimana.GetValueOrDefault, nudSettimana.Minimum), nudSettimana.Maximum)
        nudContatore.Value = Math.Min(Math.Max(m.Contatore.GetValueOrDefault, nudContatore.Minimum), nudContatore.Maximum)
    End Sub

    Private Sub campi_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChiaveArticolo.TextChanged, txtAnno.TextChanged
        btnImposta.Enabled = txtChiaveArticolo.Text.Trim <> "" AndAlso txtAnno.Text.Trim <> ""
    End Sub

    Private Sub btnImposta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImposta.Click
        impostaContatore()
    End Sub

    ''' <summary>
    ''' Passa il valore a setMatricolaSeMinore e rilegge i contatori; il campo Contatore torna al
    ''' valore registrato, così un valore rifiutato si vede subito.
    ''' </summary>
    Friend Sub impostaContatore()
        Dim chiave As String = txtChiaveArticolo.Text.Trim
        Dim anno As String = txtAnno.Text.Trim
        Dim settimana As Integer = CInt(nudSettimana.Value)
        Try
            Dim db As New stickerDBDataContext
            db.setMatricolaSeMinore(chiave, settimana, anno, CInt(nudContatore.Value))
        Catch ex As Exception
            logger.Error("Errore nella modifica del contatore matricole di " & chiave & " settimana " & settimana & "/" & anno, ex)
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Errore, frmMsgBox.defaultposition.Si)
        End Try

        Dim registrato As Matricole = caricaContatori().FirstOrDefault(Function(m) m.ChiaveArticolo = chiave AndAlso m.Anno = anno AndAlso m.NumeroSettimana.GetValueOrDefault = settimana)
        If registrato IsNot Nothing AndAlso registrato.Contatore.HasValue Then
            nudContatore.Value = Math.Min(Math.Max(registrato.Contatore.Value, nudContatore.Minimum), nudContatore.Maximum)
        End If
    End Sub

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub
End Class
