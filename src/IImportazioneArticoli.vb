''' <summary>
''' Single-method contract for importing articles, reporting the outcome as a Boolean.
''' </summary>
Public Interface IImportazioneArticoli
    Function importaArticoli() As Boolean
End Interface
