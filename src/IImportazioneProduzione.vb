''' <summary>
''' Splits production import into an input side that turns file paths into ProdRiga lists and an
''' output side that saves them, which IImportazioneProduzione joins with load events and field
''' settings.
''' </summary>
Public Interface IProdInput
    Function GetLstProdRiga(ByVal file() As String) As List(Of ProdRiga)
End Interface

Public Interface IProdOutput
    Function SalvaProduzione(ByVal prodRigaSelected As List(Of ProdRiga), ByVal prodRigaDeSelected As List(Of ProdRiga)) As Boolean
    Function SalvaProduzione2File(ByVal prodRigaSelected As List(Of ProdRiga), ByVal fileName As String) As Boolean
End Interface

Public Interface IImportazioneProduzione
    Inherits IProdInput, IProdOutput
    Event CaricamentoAvviato()
    Event CaricamentoTerminato()
    Event segnalazioniPresenti(ByVal lstSegnalazioni As List(Of String))
    ReadOnly Property LstCampi() As List(Of ProduzioneCfg.Campo)
    Function settaNomeCampi() As Boolean
End Interface
