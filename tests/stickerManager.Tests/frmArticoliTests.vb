Imports System.Windows.Forms

''' <summary>
''' frmArticoli: il salvataggio di due campi modificati e il rifiuto di un codice articolo vuoto,
''' attraverso i metodi della maschera, contro il database di prova.
''' </summary>
<Collection("db")>
Public Class frmArticoliTests

    <Fact>
    Public Sub Salva_DueCampiModificati_SiRileggonoDopoLaRiapertura()
        ' The article starts with A001 "uno" and A002 "due", the values that the history record
        ' must keep after the save.
        CreaArticolo("TSTART0101")
        Using f As New frmArticoli
            f.caricaArticoli()
            Seleziona(f, "TSTART0101")
            ' A001 come lo scrive la griglia del pannello di modifica, A002 come un editor speciale.
            Dim campi = CType(f.grdCampi.DataSource, List(Of frmArticoli.CampoArticolo))
            ' A001 is changed directly on the bound list item, while A002 goes through
            ' modificaCampo.
            campi.First(Function(c) c.Campo = "A001").Valore = "primo"
            f.modificaCampo("A002", "secondo")
            ' The counter shows 1 although two fields changed, so it counts modified articles, not
            ' fields.
            Assert.Equal("Modificati: 1", f.lblModificati.Text)

            ' The single confirmation is answered with btnSi, and Ferma stops the timer before the
            ' message count is checked.
            Dim risposte As New RispostaMessaggi("btnSi")
            Assert.True(f.salva())
            risposte.Ferma()
            Assert.Equal(1, risposte.Testi.Count)
            Assert.Equal("Modificati: 0", f.lblModificati.Text)
        End Using

        ' A new form instance reloads from the database, so the values come from storage and not
        ' from memory.
        Using f As New frmArticoli
            f.caricaArticoli()
            Seleziona(f, "TSTART0101")
            Dim campi = CType(f.grdCampi.DataSource, List(Of frmArticoli.CampoArticolo))
            Assert.Equal("primo", campi.First(Function(c) c.Campo = "A001").Valore)
            Assert.Equal("secondo", campi.First(Function(c) c.Campo = "A002").Valore)
        End Using

        ' Lo storico tiene i valori di prima.
        Using ctx As New EditArticoliDataContext
            ' The history row shares the article's ID, has Release 1 and holds the values from
            ' before the edit.
            Dim id As Integer = CInt(ctx.EDArticolo.Single(Function(a) a.ChiaveArticolo = "TSTART0101").ID)
            Dim storico = ctx.EDStoricoArticolo.Single(Function(s) s.ID = id)
            Assert.Equal(1, storico.Release)
            Assert.Equal("uno", storico.A001)
            Assert.Equal("due", storico.A002)
        End Using
    End Sub

    <Fact>
    Public Sub Salva_CodiceArticoloVuoto_ERifiutato()
        CreaArticolo("TSTART0102")
        Using f As New frmArticoli
            f.caricaArticoli()
            Seleziona(f, "TSTART0102")
            f.modificaCampo("ChiaveArticolo", "")

            Dim risposte As New RispostaMessaggi("btnOK")
            ' Saving with an empty key returns False after one message, frmArticoli_005.
            Assert.False(f.salva())
            risposte.Ferma()
            Assert.Equal({Global.stickerManager.My.Resources.LocalizedStrings.frmArticoli_005}, risposte.Testi.ToArray())
        End Using

        Using ctx As New EditArticoliDataContext
            ' The database still holds the original key, and no row with an empty key exists.
            Assert.Equal(1, ctx.EDArticolo.Count(Function(a) a.ChiaveArticolo = "TSTART0102"))
            Assert.Equal(0, ctx.EDArticolo.Count(Function(a) a.ChiaveArticolo = ""))
        End Using
    End Sub

    Private Shared Sub CreaArticolo(ByVal chiave As String)
        Using ctx As New EditArticoliDataContext
            ctx.EDArticolo.InsertOnSubmit(New EDArticolo With {.ChiaveArticolo = chiave, .Stato = "TEST", .UserIns = "test",
                                                               .DataIns = Now, .A001 = "uno", .A002 = "due"})
            ctx.SubmitChanges()
        End Using
    End Sub

    Private Shared Sub Seleziona(ByVal f As frmArticoli, ByVal chiave As String)
        ' The bound EDArticolo is found by key and Position is set to its index. First throws if
        ' the key is missing.
        f.bsArticoli.Position = f.bsArticoli.IndexOf(f.bsArticoli.Cast(Of EDArticolo)().First(Function(a) a.ChiaveArticolo = chiave))
    End Sub

End Class

''' <summary>
''' Risponde ai frmMsgBox modali che si aprono premendo, in ordine, i pulsanti indicati (btnSi,
''' btnNo, btnOK); tiene i testi mostrati. Gira sul timer del ciclo di messaggi della finestra modale.
''' </summary>
Friend Class RispostaMessaggi

    Private ReadOnly _timer As New Timer With {.Interval = 50}
    Private ReadOnly _pulsanti As Queue(Of String)
    ''' <summary>
    ''' Boxes already answered are remembered, so a box that is still visible while it closes isn't
    ''' answered twice.
    ''' </summary>
    Private ReadOnly _risposti As New HashSet(Of Form)
    Public ReadOnly Testi As New List(Of String)

    Public Sub New(ByVal ParamArray pulsanti() As String)
        _pulsanti = New Queue(Of String)(pulsanti)
        AddHandler _timer.Tick, AddressOf Tick
        _timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim msg As MSGBOX.frmMsgBox = Application.OpenForms.OfType(Of MSGBOX.frmMsgBox)().FirstOrDefault(Function(m) m.Visible AndAlso Not _risposti.Contains(m))
        ' Once the queue is empty, further boxes are neither recorded nor answered.
        If msg Is Nothing OrElse _pulsanti.Count = 0 Then Return
        _risposti.Add(msg)
        Testi.Add(msg.lblMsg.Text)
        ' Find searches nested containers for the button by name, and (0) throws if there is none.
        CType(msg.Controls.Find(_pulsanti.Dequeue(), True)(0), Button).PerformClick()
    End Sub

    ''' <summary>
    ''' The class isn't IDisposable, so callers must call Ferma to stop the timer.
    ''' </summary>
    Public Sub Ferma()
        _timer.Stop()
        _timer.Dispose()
    End Sub

End Class
