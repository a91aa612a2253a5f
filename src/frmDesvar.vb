Imports log4net
Imports stickerManager.fendalia.common

''' <summary>
''' Descrizioni della tabella DesVar per chiave, codice e lingua (Categoria_1..3, Stabilimento,
''' Costruttori, Query, PRODUTTORE, LINGUELBL ...). La griglia mostra le righe di tutte le lingue;
''' il salvataggio passa da DesvarManager.nuovo, che aggiorna la riga di Chiave+Codice+Lingua o la
''' inserisce se manca.
''' </summary>
Public Class frmDesvar
    Private Shared ReadOnly logger As ILog = LogManager.GetLogger("GestioneDescrizione")

    Private mgrDesvar As New DesvarManager

    Private Sub frmDesvar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim db As New stickerDBDataContext
        Dim lingue As List(Of LingueDisponibili) = (From lng In db.LingueDisponibili Where lng.Disponibile = True Order By lng.Priorita Select lng).ToList

        cmbLingua.DataSource = lingue
        cmbLingua.DisplayMember = "NomeLingua"
        cmbLingua.ValueMember = "Lingua"
        cmbLingua.SelectedValue = Manager.CFGManager.LinguaBase

        caricaGriglia()

        ' La lingua si vede con il suo nome.
        grdDesvar.RootTable.Columns("Lingua").HasValueList = True
        grdDesvar.RootTable.Columns("Lingua").ValueList.PopulateValueList(lingue, "Lingua", "NomeLingua")
        grdDesvar.RootTable.Columns("Lingua").ValueList.ReplaceValues = True
    End Sub

    ''' <summary>
    ''' Rilegge tutte le righe. Il contesto è nuovo a ogni lettura perché nuovo scrive con comandi
    ''' propri e un contesto già usato restituirebbe gli oggetti letti prima.
    ''' </summary>
    Private Sub caricaGriglia()
        Dim ctx As New EditDesvarDataContext
        grdDesvar.DataSource = (From d In ctx.EDDesVar Order By d.Chiave, d.Sequenza, d.Codice, d.Lingua Select d).ToList
    End Sub

    ''' <summary>
    ''' Cambiando lingua, la descrizione di Chiave+Codice viene letta in quella lingua (vuota se non è
    ''' ancora tradotta). Un codice che non esiste in nessuna lingua lascia i campi come sono.
    ''' </summary>
    Private Sub cmbLingua_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLingua.SelectedIndexChanged
        If cmbLingua.SelectedValue Is Nothing OrElse txtChiave.Text.Trim = "" OrElse txtCodice.Text.Trim = "" Then Exit Sub
        Dim lista As List(Of DesvarManager.DesVar) = mgrDesvar.leggi(txtChiave.Text.Trim, txtCodice.Text.Trim, CStr(cmbLingua.SelectedValue))
        If lista IsNot Nothing AndAlso lista.Count > 0 Then
            txtDescrizione.Text = lista(0).Descrizione
            txtNote.Text = lista(0).Note
            txtSequenza.Text = lista(0).Sequenza.ToString
        End If
    End Sub

    Private Sub grdDesvar_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDesvar.DoubleClick
        Dim riga As Janus.Windows.GridEX.GridEXRow = grdDesvar.GetRow()
        If riga Is Nothing OrElse riga.DataRow Is Nothing Then Exit Sub
        Dim dv As EDDesVar = DirectCast(riga.DataRow, EDDesVar)
        txtChiave.Text = dv.Chiave
        txtCodice.Text = dv.Codice
        cmbLingua.SelectedValue = dv.Lingua
        txtDescrizione.Text = dv.Descrizione
        txtNote.Text = dv.Note
        txtSequenza.Text = If(dv.Sequenza.HasValue, dv.Sequenza.Value.ToString, "")
    End Sub

    Private Sub btnNuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuovo.Click
        txtChiave.Text = ""
        txtCodice.Text = ""
        txtDescrizione.Text = ""
        txtSequenza.Text = ""
        txtNote.Text = ""
        txtChiave.Focus()
    End Sub

    Private Sub btnSalva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSalva.Click
        salvaDescrizione()
    End Sub

    ''' <summary>
    ''' Salva la descrizione dei campi nella lingua scelta. Chiave e Codice sono NOT NULL nella
    ''' tabella: vuoti, la riga non si salva.
    ''' </summary>
    Friend Function salvaDescrizione() As Boolean
        Dim chiave As String = txtChiave.Text.Trim
        Dim codice As String = txtCodice.Text.Trim
        If chiave = "" OrElse codice = "" OrElse cmbLingua.SelectedValue Is Nothing Then
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmDesvar_001, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return False
        End If
        Dim lingua As String = CStr(cmbLingua.SelectedValue)

        Try
            ' Senza sequenza il codice tiene quella che ha già in un'altra lingua (leggi unisce le
            ' lingue sulla sequenza); un codice nuovo va in coda (-99).
            Dim sequenza As Integer
            If Not Integer.TryParse(txtSequenza.Text.Trim, sequenza) Then
                sequenza = -99
                Dim esistenti As List(Of DesvarManager.DesVar) = mgrDesvar.leggi(chiave, codice, lingua)
                If esistenti IsNot Nothing AndAlso esistenti.Count > 0 Then sequenza = esistenti(0).Sequenza
            End If

            mgrDesvar.nuovo(New DesvarManager.DesVar(chiave, codice, txtDescrizione.Text, Sequenza:=sequenza, Lingua:=lingua, Note:=txtNote.Text))
        Catch ex As Exception
            logger.Error("Errore nel salvataggio della descrizione " & chiave & "/" & codice & "/" & lingua, ex)
            frmMsgBox.MostraMessaggio(ex.Message & If(ex.InnerException Is Nothing, "", vbNewLine & ex.InnerException.Message), frmMsgBox.tipoFinestra.Errore, frmMsgBox.defaultposition.Si)
            Return False
        End Try

        caricaGriglia()
        Return True
    End Function

    Private Sub btnEsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub
End Class
