''' <summary>
''' Tipo di stabilimento letto dal codice stabilimento (ComportamentoStabilimento / CodStabilimento).
''' </summary>
Public Enum TipoStabilimento
    Refrigerazione
    Forni
    Cottura
    Lavaggio
    Svizzera
    TorlanoValBrembo
End Enum

''' <summary>
''' Stato di una riga di ProduzioniVelvoro: elaborato quando la riga è stata importata.
''' </summary>
Public Enum STATO_RIGA
    elaborato = 1
End Enum
