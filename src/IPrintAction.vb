''' <summary>
''' Contract for the print, SQL-script, export and import actions on production data. Each action
''' returns a Boolean, and several have started and finished events, while segnalazioniPresenti
''' carries a list of messages. The per-line print setting is read and written as a list of
''' getGestioneLineeProdResult.
''' </summary>
Public Interface IPrintAction
    Event segnalazioniPresenti(ByVal Segnalazioni As List(Of String))
    Event importProduzioneAvviata()
    Event importProduzioneTerminata()
    Event exportProduzioneAvviata()
    Event exportProduzioneTerminata()
    Event stampaAvviata()
    Event stampaTerminata()
    Function stampa(Optional ByVal IDUtente As Integer = 0, Optional ByVal IDProduzione As String = Nothing) As Boolean
    Function scriptSQL(Optional ByVal IDUtente As Integer = 0, Optional ByVal IDProduzione As String = Nothing) As Boolean
    Function esporta(Optional ByVal IDUtente As Integer = 0, Optional ByVal IDProduzione As String = Nothing, Optional ByVal pathEsportazione As String = Nothing) As Boolean
    Function importa(ByVal lstFileProduzione() As String) As Boolean
    Function setGestioneStampaPerLinea(ByVal l As List(Of getGestioneLineeProdResult)) As Boolean
    Function getGestioneStampaPerLinea() As List(Of getGestioneLineeProdResult)
    Function EsportaRiepilogativo(ByVal strIDProduzione As String, Optional ByVal idRiga As Integer? = Nothing, Optional ByVal idDettaglio As Integer? = Nothing) As Boolean
End Interface
