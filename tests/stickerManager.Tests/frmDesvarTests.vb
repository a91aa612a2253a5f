Imports System.Windows.Forms
Imports stickerManager.fendalia.common

''' <summary>
''' frmDesvar: all'apertura le righe con la loro lingua; una descrizione in due lingue salvata e riletta per lingua con DesvarManager.nuovo e
''' leggi come li chiama la finestra; la modifica di una lingua tocca solo quella riga; Chiave o
''' Codice vuoti vengono rifiutati.
''' </summary>
<Collection("db")>
Public Class frmDesvarTests

    <Fact>
    Public Sub DescrizioneInDueLingue()
        Manager.CFGManager.caricaImpostazioni()
        Dim chiave As String = "TEST_" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim mgr As New DesvarManager

        Using risposta As New RispostaMessaggio("OK"), f As New frmDesvar
            f.Show()
            ' All'apertura ogni riga ha già la sua lingua, che la colonna mostra con il nome.
            Assert.All(f.grdDesvar.GetRows(), Sub(r) Assert.False(String.IsNullOrEmpty(CStr(r.Cells("Lingua").Value))))
            f.txtChiave.Text = chiave
            f.txtCodice.Text = "ROSSO"
            f.cmbLingua.SelectedValue = "1040_it-IT"
            f.txtDescrizione.Text = "Rosso"
            Assert.True(f.salvaDescrizione())

            ' In inglese il codice esiste già, la descrizione non ancora.
            f.cmbLingua.SelectedValue = "1033_en-US"
            Assert.Equal("", f.txtDescrizione.Text)
            f.txtDescrizione.Text = "Red"
            Assert.True(f.salvaDescrizione())

            Assert.Equal("Rosso", mgr.leggi(chiave, "ROSSO", "1040_it-IT").Single().Descrizione)
            Assert.Equal("Red", mgr.leggi(chiave, "ROSSO", "1033_en-US").Single().Descrizione)

            ' Modifica della sola riga italiana.
            f.cmbLingua.SelectedValue = "1040_it-IT"
            Assert.Equal("Rosso", f.txtDescrizione.Text)
            f.txtDescrizione.Text = "Rosso scuro"
            Assert.True(f.salvaDescrizione())
            Assert.Equal("Rosso scuro", mgr.leggi(chiave, "ROSSO", "1040_it-IT").Single().Descrizione)
            Assert.Equal("Red", mgr.leggi(chiave, "ROSSO", "1033_en-US").Single().Descrizione)
            Assert.Equal(2, New EditDesvarDataContext().EDDesVar.Where(Function(d) d.Chiave = chiave).ToList().Count)
            Assert.Equal(2, f.grdDesvar.GetRows().Count(Function(r) CStr(r.Cells("Chiave").Value) = chiave))
            Assert.Empty(risposta.Testi)

            ' Chiave e Codice sono NOT NULL: vuoti, niente salvataggio.
            f.txtCodice.Text = ""
            Assert.False(f.salvaDescrizione())
            f.txtChiave.Text = " "
            f.txtCodice.Text = "ROSSO"
            Assert.False(f.salvaDescrizione())
            Assert.Equal(New String() {stickerManager.My.Resources.LocalizedStrings.frmDesvar_001, stickerManager.My.Resources.LocalizedStrings.frmDesvar_001}, risposta.Testi.ToArray())
            Assert.Equal(2, New EditDesvarDataContext().EDDesVar.Where(Function(d) d.Chiave = chiave).ToList().Count)
        End Using
    End Sub
End Class

''' <summary>
''' Finché è in vita risponde a ogni frmMsgBox che si apre (modale) premendo il pulsante indicato
''' ("OK", "Si" o "No"; OK se il pulsante non c'è) e ne tiene i testi, così un messaggio inatteso
''' non blocca il test.
''' </summary>
Friend Class RispostaMessaggio
    Implements IDisposable

    Private WithEvents timer As New Timer With {.Interval = 100}
    Private ReadOnly pulsante As String
    Public ReadOnly Testi As New List(Of String)

    Public Sub New(ByVal pulsante As String)
        Me.pulsante = pulsante
        timer.Start()
    End Sub

    ''' <summary>Il testo dell'ultimo messaggio (Nothing se non ne è comparso nessuno).</summary>
    Public ReadOnly Property Testo As String
        Get
            Return Testi.LastOrDefault()
        End Get
    End Property

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms
            Dim msg As stickerManager.MSGBOX.frmMsgBox = TryCast(f, stickerManager.MSGBOX.frmMsgBox)
            If msg Is Nothing OrElse Not msg.Visible Then Continue For
            Testi.Add(msg.lblMsg.Text)
            If pulsante = "Si" AndAlso msg.btnSi.Visible Then
                msg.btnSi.PerformClick()
            ElseIf pulsante = "No" AndAlso msg.btnNo.Visible Then
                msg.btnNo.PerformClick()
            ElseIf msg.btnOK.Visible Then
                msg.btnOK.PerformClick()
            Else
                msg.btnNo.PerformClick()
            End If
            Exit For
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
