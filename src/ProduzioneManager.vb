Imports stickerManager.Manager

''' <summary>
''' Salva le righe di produzione: crea gli articoli mancanti con l'IArticolo dello stabilimento,
''' assegna gli ID, crea i dettagli (matricole) con l'INuovaRigaProduzione e segnala cosa è successo.
''' </summary>
Public Class ProduzioneManager

    ''' <summary>
    ''' Ordine in cui le righe ricevono i dettagli: come arrivano (per linea) o per codice articolo,
    ''' così le matricole dello stesso articolo sono consecutive.
    ''' </summary>
    Public Enum TipoRaggruppamentoDettaglio
        Linea
        CodiceArticolo
    End Enum

    Private _articolo As IArticolo
    Private _nuovaRiga As INuovaRigaProduzione

    Public Event segnalazioniPresenti(ByVal lstSegnalazioni As List(Of String))

    Public Sub New(ByVal articolo As IArticolo, ByVal nuovaRiga As INuovaRigaProduzione)
        _articolo = articolo
        _nuovaRiga = nuovaRiga
    End Sub

    Public Sub import(ByVal righe As ProdRiga())
        Dim lstSegnalazioni As New List(Of String)
        Dim db As New stickerDBDataContext
        Dim elenco As IEnumerable(Of ProdRiga) = righe
        If _nuovaRiga.GetRaggruppamentoCampo() = TipoRaggruppamentoDettaglio.CodiceArticolo Then
            elenco = righe.OrderBy(Function(r) r.ChiaveArticolo)
        End If

        For Each riga As ProdRiga In elenco
            If ArticoloManager.findArticoloByCodice(riga.ChiaveArticolo) Is Nothing Then
                If _articolo.execute(riga, True) Is Nothing Then
                    lstSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.ProduzioneManager_segnalazioni_002, riga.ChiaveArticolo))
                    Continue For
                End If
                lstSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.ProduzioneManager_segnalazioni_001, riga.ChiaveArticolo))
            End If

            riga.ID = db.getContatore("ProdRiga")
            db.ProdRiga.InsertOnSubmit(riga)
            Dim dettagli As List(Of ProdDettaglio) = _nuovaRiga.execute(riga, CFGManager.CodStabilimento)
            If dettagli Is Nothing OrElse dettagli.Count = 0 Then
                lstSegnalazioni.Add(String.Format(My.Resources.LocalizedStrings.ProduzioneManager_segnalazioni_003, riga.ChiaveArticolo))
            Else
                For Each dettaglio As ProdDettaglio In dettagli
                    dettaglio.ID = db.getContatore("ProdDettaglio")
                    db.ProdDettaglio.InsertOnSubmit(dettaglio)
                Next
            End If
        Next
        db.SubmitChanges()

        If lstSegnalazioni.Count > 0 Then RaiseEvent segnalazioniPresenti(lstSegnalazioni)
    End Sub

    ''' <summary>
    ''' Nuova riga di una produzione creata a mano dall'articolo scelto.
    ''' </summary>
    Public Shared Sub nuovaRigaDaArticolo(ByVal art As Articolo, ByVal riga As ProdRiga)
        riga.ChiaveArticolo = art.ChiaveArticolo
        riga.UserIns = My.User.Name
        riga.DataIns = Now
    End Sub

    Public Function CreaTestataEsport(ByVal stabilimento As String, ByVal idProduzione As Integer, ByVal totRighe As Integer, ByVal anno As String, ByVal settimana As String, ByVal utente As String, ByVal data As Date) As ProdTestataInvio
        Dim testata As New ProdTestataInvio
        testata.IDStabilimento = stabilimento
        testata.IDProduzione = idProduzione
        testata.TotRighe = totRighe
        testata.Anno = anno
        testata.Settimana = settimana
        testata.Utente = utente
        testata.DataPrimoInvio = data
        testata.UserIns = utente
        testata.DataIns = data
        testata.UserMod = utente
        testata.DataMod = data
        Return testata
    End Function
End Class
