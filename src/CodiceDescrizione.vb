' The code/description pair that frmLingua binds its language list to; it is built inside a
' LINQ to SQL projection.

''' <summary>A value (Codice) with the text shown for it (Descrizione), for list controls.</summary>
Public Class CodiceDescrizione(Of T1, T2)

    Private ReadOnly mCodice As T1
    Private ReadOnly mDescrizione As T2

    Public Sub New(ByVal codice As T1, ByVal descrizione As T2)
        mCodice = codice
        mDescrizione = descrizione
    End Sub

    Public ReadOnly Property Codice() As T1
        Get
            Return mCodice
        End Get
    End Property

    Public ReadOnly Property Descrizione() As T2
        Get
            Return mDescrizione
        End Get
    End Property
End Class
