''' <summary>
''' Expands one ProdRiga into ProdDettaglio rows for a given CodiceStabilimento and reports its
''' grouping kind.
''' </summary>
Public Interface INuovaRigaProduzione
    Function GetRaggruppamentoCampo() As ProduzioneManager.TipoRaggruppamentoDettaglio
    Function execute(ByVal riga As ProdRiga, ByVal CodiceStabilimento As String) As List(Of ProdDettaglio)
End Interface
