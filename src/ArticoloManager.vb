''' <summary>
''' Looks up one Articolo whose ChiaveArticolo equals the given key, opening a new
''' stickerDBDataContext for each call.
''' </summary>
Public Class ArticoloManager

    Public Enum statoArticolo
        OK
        LOCALE
        DACONTROLLARE
    End Enum

    Public Shared Function findArticoloByCodice(ByVal codice As String) As Articolo

        Dim ctx As New stickerDBDataContext
        ' FirstOrDefault returns Nothing when no row matches, and only the first row when several
        ' share the key.
        Dim result = (From art As Articolo In ctx.Articolo
                      Where art.ChiaveArticolo = codice).FirstOrDefault

        Return result
    End Function

End Class
