''' <summary>
''' Articolo di uno stabilimento: creazione dell'articolo mancante di una riga di produzione e
''' modifica dei campi speciali.
''' </summary>
Public Interface IArticolo
    Function execute(ByVal rigaProd As ProdRiga, ByVal commitChanges As Boolean) As Articolo
    Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String, ByVal strOpzionale() As String) As String
    Function editCampo(ByVal TipoEditing As String, ByVal ValoriOriginali As String) As String
    Function GetValoreProprietaArticolo(ByRef appArticolo As Articolo, ByVal strProprieta As String) As String
End Interface
