Imports Janus.Windows.GridEX
Imports Dotnet.Commons.Reflection
Imports stickerManager.Manager

''' <summary>
''' Gestione delle anagrafiche articoli (menu Anagrafiche > GestioneAnagrafiche): elenco degli
''' articoli, campi dell'articolo selezionato raggruppati per categoria (CategoriaCampo), sue
''' estensioni, allegati e storico. Le modifiche restano nel contesto fino a Salva.
''' </summary>
Public Class frmArticoli

    Private Const TABELLA_ARTICOLO As String = "Articolo"
    ' Separatore dei valori di CategoriaCampo.ElencoValori (lo stesso dei campi a più valori).
    Private Const SEPARATORE_VALORI As Char = ";"c

    ''' <summary>Contesto di modifica: tiene articoli, estensioni e storico letti e le modifiche fino a Salva.</summary>
    Private ctx As EditArticoliDataContext
    ''' <summary>Descrizione dei campi di Articolo nella lingua base (Campo -> Traduzione).</summary>
    Private traduzioni As Dictionary(Of String, String)
    ''' <summary>Campi di Articolo per categoria e punteggio, con il tipo di editing (TipoCampo, ElencoValori).</summary>
    Private lstCategorie As List(Of EDCategoriaCampo)
    ''' <summary>Gestore articoli dello stabilimento (CFGManager.ArticoliManager), creato al primo campo speciale.</summary>
    Private articoloImpl As IArticolo
    ''' <summary>Articolo di cui sono mostrati campi, estensioni, allegati e storico.</summary>
    Private articoloMostrato As EDArticolo

    ''' <summary>
    ''' Riga del pannello di modifica: un campo dell'articolo, letto e scritto direttamente
    ''' sull'articolo (che il contesto segue come modificato).
    ''' </summary>
    Friend Class CampoArticolo
        Friend Articolo As EDArticolo
        Public Property Campo As String
        Public Property Descrizione As String
        Public Property TipoCampo As String

        Public Property Valore As String
            Get
                Return Convert.ToString(ObjectUtils.GetProperty(Articolo, Campo))
            End Get
            Set(ByVal value As String)
                scriviCampo(Articolo, Campo, value)
            End Set
        End Property
    End Class

#Region "Caricamento"

    Private Sub frmArticoli_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        frmMain.StileApplicazione.AddControl(Me, True)
        Try
            caricaArticoli()
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmArticoli_004 & vbCrLf & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            log4net.LogManager.GetLogger("frmArticoli").Error("Errore nel caricamento degli articoli.", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Legge da un contesto nuovo descrizioni, categorie e articoli (le modifiche non salvate sono
    ''' perse) e prepara le griglie.
    ''' </summary>
    Friend Sub caricaArticoli()
        ctx = New EditArticoliDataContext
        articoloMostrato = Nothing

        Dim lingua As String = LocalizationManager.leggiChiaveLinguaBase()
        traduzioni = (From trd In ctx.EDTraduzioneCampo Where trd.Tabella = TABELLA_ARTICOLO AndAlso trd.Lingua = lingua).ToDictionary(Function(trd) trd.Campo, Function(trd) trd.Traduzione)
        lstCategorie = (From cat In ctx.EDCategoriaCampo Where cat.Tabella = TABELLA_ARTICOLO _
                        Order By cat.Categoria_1, cat.Categoria_2, cat.Categoria_3, cat.Punteggio, cat.CampoInterno).ToList()

        caricaCategorie()
        impostaColonne(grdArticoli, GetType(EDArticolo))
        impostaColonne(grdStorico, GetType(EDStoricoArticolo), "Release", "UserMod", "DataMod")

        bsArticoli.DataSource = (From art In ctx.EDArticolo Order By art.ChiaveArticolo).ToList()
        grdArticoli.DataSource = bsArticoli
        caricaDettaglio()
        aggiornaContatori()
    End Sub

    ''' <summary>
    ''' Albero delle categorie (Categoria_1 > Categoria_2 > Categoria_3); la radice mostra tutti i campi.
    ''' </summary>
    Private Sub caricaCategorie()
        tvCategorie.Nodes.Clear()
        Dim radice As TreeNode = tvCategorie.Nodes.Add("Tutte le categorie")
        For Each cat As EDCategoriaCampo In lstCategorie
            Dim nodi As TreeNodeCollection = radice.Nodes
            For Each livello As String In New String() {cat.Categoria_1, cat.Categoria_2, cat.Categoria_3}
                If String.IsNullOrEmpty(livello) Then Exit For
                Dim nodo As TreeNode = nodi.Cast(Of TreeNode)().FirstOrDefault(Function(n) n.Text = livello)
                If nodo Is Nothing Then nodo = nodi.Add(livello)
                nodi = nodo.Nodes
            Next
        Next
        radice.Expand()
        tvCategorie.SelectedNode = radice
    End Sub

    ''' <summary>
    ''' Colonne di una griglia di articoli: le colonne indicate, poi i campi di CategoriaCampo che il
    ''' tipo ha e che hanno una descrizione nella lingua base, nell'ordine delle categorie.
    ''' </summary>
    Private Sub impostaColonne(ByVal grid As GridEX, ByVal tipo As Type, ByVal ParamArray altreColonne() As String)
        grid.DataSource = Nothing
        grid.RootTable.Columns.Clear()
        For Each nome As String In altreColonne
            grid.RootTable.Columns.Add(nome, ColumnType.Text)
        Next
        For Each cat As EDCategoriaCampo In lstCategorie
            Dim prop As Reflection.PropertyInfo = tipo.GetProperty(cat.CampoInterno)
            If prop Is Nothing OrElse descrizioneCampo(cat.CampoInterno) Is Nothing Then Continue For
            Dim col As GridEXColumn = grid.RootTable.Columns.Add(cat.CampoInterno, If(prop.PropertyType Is GetType(Boolean), ColumnType.CheckBox, ColumnType.Text))
            col.Caption = descrizioneCampo(cat.CampoInterno)
        Next
    End Sub

    ''' <summary>La descrizione del campo nella lingua base, o Nothing se non tradotto.</summary>
    Private Function descrizioneCampo(ByVal campo As String) As String
        Dim descrizione As String = Nothing
        traduzioni.TryGetValue(campo, descrizione)
        Return If(String.IsNullOrEmpty(descrizione), Nothing, descrizione)
    End Function

    Private Function articoloCorrente() As EDArticolo
        Return TryCast(bsArticoli.Current, EDArticolo)
    End Function

    ''' <summary>Campi, estensioni, allegati e storico dell'articolo selezionato.</summary>
    Private Sub caricaDettaglio()
        Dim art As EDArticolo = articoloCorrente()
        articoloMostrato = art
        btnNuovo.Enabled = art IsNot Nothing
        lblDaControllare.Visible = art IsNot Nothing AndAlso CFGManager.SegnalaArticoloInStatoDaControllare _
                                   AndAlso art.StatoArticolo.GetValueOrDefault(-1) = ArticoloManager.statoArticolo.DACONTROLLARE
        caricaCampi()

        If art Is Nothing Then
            grdEstensione.DataSource = New List(Of EDEstensioneArticolo)
            grdAllegati.DataSource = New List(Of EDAllegati)
            grdStorico.DataSource = New List(Of EDStoricoArticolo)
            Return
        End If
        Dim chiave As String = art.ChiaveArticolo
        ' Lo storico segue l'ID dell'articolo, così resta legato anche se il codice cambia.
        Dim id As Integer = CInt(art.ID)
        grdEstensione.DataSource = (From est In ctx.EDEstensioneArticolo Where est.ChiaveArticolo = chiave).ToList()
        grdAllegati.DataSource = (From all In ctx.EDAllegati Where all.ChiaveArticolo = chiave Order By all.Sequenza).ToList()
        grdStorico.DataSource = (From sto In ctx.EDStoricoArticolo Where sto.ID = id Order By sto.Release Descending).ToList()
    End Sub

    ''' <summary>I campi dell'articolo selezionato che appartengono alla categoria scelta.</summary>
    Private Sub caricaCampi()
        Dim art As EDArticolo = articoloCorrente()
        Dim campi As New List(Of CampoArticolo)
        If art IsNot Nothing Then
            Dim percorso As New List(Of String)
            Dim nodo As TreeNode = tvCategorie.SelectedNode
            While nodo IsNot Nothing AndAlso nodo.Parent IsNot Nothing
                percorso.Insert(0, nodo.Text)
                nodo = nodo.Parent
            End While
            For Each cat As EDCategoriaCampo In lstCategorie
                Dim livelli() As String = {cat.Categoria_1, cat.Categoria_2, cat.Categoria_3}
                If Enumerable.Range(0, percorso.Count).Any(Function(i) livelli(i) <> percorso(i)) Then Continue For
                If GetType(EDArticolo).GetProperty(cat.CampoInterno) Is Nothing Then Continue For
                campi.Add(New CampoArticolo With {.Articolo = art, .Campo = cat.CampoInterno, _
                                                  .Descrizione = If(descrizioneCampo(cat.CampoInterno), cat.CampoInterno), .TipoCampo = cat.TipoCampo})
            Next
        End If
        grdCampi.DataSource = campi
    End Sub

    Private Sub bsArticoli_CurrentChanged(sender As Object, e As System.EventArgs) Handles bsArticoli.CurrentChanged
        If articoloCorrente() IsNot articoloMostrato Then caricaDettaglio()
    End Sub

    Private Sub tvCategorie_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles tvCategorie.AfterSelect
        If lstCategorie IsNot Nothing Then caricaCampi()
    End Sub

#End Region

#Region "Modifica"

    ''' <summary>
    ''' Scrive il valore (come testo) nel campo dell'articolo; un testo vuoto in un campo che non è
    ''' testo (StatoArticolo, Speciale) vale Nothing.
    ''' </summary>
    Friend Shared Sub scriviCampo(ByVal art As EDArticolo, ByVal campo As String, ByVal valore As String)
        If String.IsNullOrEmpty(valore) AndAlso GetType(EDArticolo).GetProperty(campo).PropertyType IsNot GetType(String) Then
            ObjectUtils.SetProperty(art, campo, Nothing)
        Else
            ObjectUtils.SetProperty(art, campo, valore)
        End If
    End Sub

    ''' <summary>Modifica un campo dell'articolo selezionato; la modifica resta in sospeso fino a Salva.</summary>
    Friend Sub modificaCampo(ByVal campo As String, ByVal valore As String)
        Dim art As EDArticolo = articoloCorrente()
        If art Is Nothing Then Return
        scriviCampo(art, campo, valore)
        caricaCampi()
        bsArticoli.ResetCurrentItem()
        aggiornaContatori()
    End Sub

    ''' <summary>
    ''' Campo speciale (CategoriaCampo.TipoCampo = una delle costanti TIPO_COLONNA_*): lo modifica
    ''' IArticolo.editCampo del gestore articoli, con l'elenco dei valori di ElencoValori se c'è.
    ''' Le immagini (TIPO_COLONNA_IMG) si gestiscono qui: il campo tiene il percorso del file scelto.
    ''' </summary>
    Friend Sub modificaCampoSpeciale(ByVal campo As String)
        Dim art As EDArticolo = articoloCorrente()
        Dim cat As EDCategoriaCampo = lstCategorie.FirstOrDefault(Function(c) c.CampoInterno = campo)
        If art Is Nothing OrElse cat Is Nothing OrElse String.IsNullOrEmpty(cat.TipoCampo) Then Return

        Dim valore As String = Convert.ToString(ObjectUtils.GetProperty(art, campo))
        Dim nuovoValore As String
        Try
            If cat.TipoCampo = frmScegliMarchio.TIPO_COLONNA_IMG Then
                If ofdImmagine.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return
                nuovoValore = ofdImmagine.FileName
            ElseIf String.IsNullOrEmpty(cat.ElencoValori) Then
                nuovoValore = gestoreArticoli().editCampo(cat.TipoCampo, valore)
            Else
                nuovoValore = gestoreArticoli().editCampo(cat.TipoCampo, valore, cat.ElencoValori.Split(SEPARATORE_VALORI))
            End If
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            log4net.LogManager.GetLogger("frmArticoli").Error("Errore nella modifica del campo " & campo & ".", ex)
            Return
        End Try
        If nuovoValore <> valore Then modificaCampo(campo, nuovoValore)
    End Sub

    Private Function gestoreArticoli() As IArticolo
        If articoloImpl Is Nothing Then
            articoloImpl = CType(System.Activator.CreateInstance(System.Type.GetType("stickerManager." & CFGManager.ArticoliManager)), IArticolo)
        End If
        Return articoloImpl
    End Function

    Private Sub grdCampi_DoubleClick(sender As Object, e As System.EventArgs) Handles grdCampi.DoubleClick
        Dim riga As GridEXRow = grdCampi.GetRow()
        If riga Is Nothing Then Return
        If Not String.IsNullOrEmpty(CStr(riga.Cells("TipoCampo").Value)) Then modificaCampoSpeciale(CStr(riga.Cells("Campo").Value))
    End Sub

    Private Sub grdCampi_RecordUpdated(sender As Object, e As System.EventArgs) Handles grdCampi.RecordUpdated
        bsArticoli.ResetCurrentItem()
        aggiornaContatori()
    End Sub

    Private Sub grdEstensione_RecordUpdated(sender As Object, e As System.EventArgs) Handles grdEstensione.RecordUpdated
        aggiornaContatori()
    End Sub

    ''' <summary>
    ''' Nuovo articolo da quello selezionato: frmDatiArticoloNuovo chiede codice (controllando che non
    ''' esista), articolo speciale e codice base; gli altri campi sono copiati. È salvato con Salva.
    ''' </summary>
    Private Sub btnNuovo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuovo.Click
        Dim art As EDArticolo = articoloCorrente()
        If art Is Nothing Then Return
        Dim dati As ArticoloNuovo
        Try
            Using frm As New frmDatiArticoloNuovo
                dati = frm.Avvia(art.ChiaveArticolo)
            End Using
        Catch ex As Exception
            frmMsgBox.MostraMessaggio(ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            Return
        End Try
        If dati Is Nothing Then Return

        Dim nuovo As New EDArticolo
        ObjectUtils.CopyProperties(art, nuovo)
        nuovo.ID = 0
        nuovo.ChiaveArticolo = dati.Codice
        nuovo.Speciale = dati.Speciale
        nuovo.CodiceBase = dati.CodiceBase
        nuovo.ArticoloPadre = dati.CodicePadre
        ' Creato a mano e non dall'importazione: articolo locale.
        nuovo.StatoArticolo = ArticoloManager.statoArticolo.LOCALE
        nuovo.UserIns = My.User.Name
        nuovo.DataIns = Now
        nuovo.UserMod = Nothing
        nuovo.DataMod = Nothing
        ctx.EDArticolo.InsertOnSubmit(nuovo)

        bsArticoli.Position = bsArticoli.Add(nuovo)
        aggiornaContatori()
    End Sub

    Private Sub aggiornaContatori()
        If ctx Is Nothing Then Return
        Dim modifiche As System.Data.Linq.ChangeSet = ctx.GetChangeSet()
        lblModificati.Text = String.Format("Modificati: {0}", modifiche.Updates.Count)
        lblNuovi.Text = String.Format("Nuovi: {0}", modifiche.Inserts.Count)
    End Sub

    Private Function modifichePendenti() As Boolean
        If ctx Is Nothing Then Return False
        Dim modifiche As System.Data.Linq.ChangeSet = ctx.GetChangeSet()
        Return modifiche.Updates.Count + modifiche.Inserts.Count + modifiche.Deletes.Count > 0
    End Function

#End Region

#Region "Salvataggio e uscita"

    Private Sub btnSalva_Click(sender As System.Object, e As System.EventArgs) Handles btnSalva.Click
        salva()
    End Sub

    ''' <summary>
    ''' Salva le modifiche: rifiuta gli articoli senza codice, chiede conferma, scrive nello storico
    ''' i valori che gli articoli modificati avevano prima, poi SubmitChanges.
    ''' </summary>
    ''' <returns>True se non resta nulla da salvare.</returns>
    Friend Function salva() As Boolean
        grdCampi.UpdateData()
        grdEstensione.UpdateData()
        If Not modifichePendenti() Then Return True

        Dim modifiche As System.Data.Linq.ChangeSet = ctx.GetChangeSet()
        For Each art As EDArticolo In modifiche.Inserts.Concat(modifiche.Updates).OfType(Of EDArticolo)()
            If art.ChiaveArticolo Is Nothing OrElse art.ChiaveArticolo.Trim() = "" Then
                bsArticoli.Position = bsArticoli.IndexOf(art)
                frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmArticoli_005, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
                Return False
            End If
        Next
        If Not frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmArticoli_002, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.Si) Then Return False

        Dim storici As New List(Of EDStoricoArticolo)
        Try
            For Each art As EDArticolo In modifiche.Updates.OfType(Of EDArticolo)()
                storici.Add(storicizza(art))
                art.UserMod = My.User.Name
                art.DataMod = Now
            Next
            ctx.SubmitChanges()
        Catch ex As Exception
            ' Le righe di storico non scritte si tolgono, così un nuovo Salva non le raddoppia.
            For Each sto As EDStoricoArticolo In storici
                ctx.EDStoricoArticolo.DeleteOnSubmit(sto)
            Next
            frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmArticoli_003 & vbCrLf & ex.Message, frmMsgBox.tipoFinestra.Ok, frmMsgBox.defaultposition.Si)
            log4net.LogManager.GetLogger("frmArticoli").Error("Errore nel salvataggio degli articoli.", ex)
            Return False
        End Try

        aggiornaContatori()
        caricaDettaglio()
        Return True
    End Function

    ''' <summary>
    ''' Riga di StoricoArticolo con i valori dell'articolo come erano stati letti, con Release
    ''' successiva all'ultima dello stesso articolo.
    ''' </summary>
    Private Function storicizza(ByVal art As EDArticolo) As EDStoricoArticolo
        Dim storico As New EDStoricoArticolo
        ObjectUtils.CopyProperties(ctx.EDArticolo.GetOriginalEntityState(art), storico)
        Dim id As Integer = CInt(art.ID)
        storico.Release = (From sto In ctx.EDStoricoArticolo Where sto.ID = id Select CType(sto.Release, Integer?)).Max().GetValueOrDefault() + 1
        ctx.EDStoricoArticolo.InsertOnSubmit(storico)
        Return storico
    End Function

    Private Sub btnEsci_Click(sender As System.Object, e As System.EventArgs) Handles btnEsci.Click
        Me.Close()
    End Sub

    Private Sub frmArticoli_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        grdCampi.UpdateData()
        grdEstensione.UpdateData()
        If modifichePendenti() AndAlso Not frmMsgBox.MostraMessaggio(My.Resources.LocalizedStrings.frmArticoli_001, frmMsgBox.tipoFinestra.SiNo, frmMsgBox.defaultposition.No) Then
            e.Cancel = True
        End If
    End Sub

#End Region

End Class
