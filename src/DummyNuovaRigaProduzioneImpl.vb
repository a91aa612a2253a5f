''' <summary>
''' Expands one production row into R009 detail records, grouped by line. Each record is numbered
''' consecutively from a starting serial returned by getMatricola and tagged with its position in
''' the group.
''' </summary>
Public Class DummyNuovaRigaProduzioneImpl
    Implements INuovaRigaProduzione
    Private dataContext As New stickerDBDataContext

    Function GetRaggruppamentoCampo() As ProduzioneManager.TipoRaggruppamentoDettaglio Implements INuovaRigaProduzione.GetRaggruppamentoCampo
        Return ProduzioneManager.TipoRaggruppamentoDettaglio.Linea
    End Function

    Function execute(ByVal riga As ProdRiga, ByVal CodiceStabilimento As String) As System.Collections.Generic.List(Of ProdDettaglio) Implements INuovaRigaProduzione.execute
        If Not riga Is Nothing Then
            Dim lista As New List(Of ProdDettaglio)
            ' A non-numeric R009 gives an empty list, while a Nothing row gives Nothing.
            If IsNumeric(riga.R009) Then
                Dim matricola As Integer = dataContext.getMatricola(riga.ChiaveArticolo, CInt(riga.R004), riga.R005, CInt(riga.R009))
                Dim nuovoProd As ProdDettaglio
                For i As Integer = 0 To CInt(riga.R009) - 1
                    ' Detail i gets serial matricola + i. Its D004 joins the last character of
                    ' R004, the last two of R005 and the five-digit serial: R004 "15", R005 "307",
                    ' matricola 42 and i 0 give "50700042".
                    nuovoProd = New ProdDettaglio
                    'imposto utente di inserimento 
                    nuovoProd.UserIns = "test"
                    nuovoProd.DataIns = Now

                    'collego al padre
                    nuovoProd.IDProduzioneRiga = riga.ID

                    'imposto incrementale
                    nuovoProd.D002 = matricola + i

                    'imposto metodo di rilavorazione
                    nuovoProd.D003 = ""

                    'imposto IDU
                    nuovoProd.D004 = Right(riga.R004, 1) & Right(riga.R005, 2) & Format(matricola + i, "00000")

                    'imposto proprieta
                    nuovoProd.D005 = ""

                    'imposto qualita
                    nuovoProd.D006 = ""

                    'imposto gruppo matricola
                    nuovoProd.D007 = i + 1

                    'imposto n. matricole gruppo
                    nuovoProd.D008 = CInt(riga.R009)

                    lista.Add(nuovoProd)
                Next
            End If

            Return lista
        Else
            Return Nothing
        End If
    End Function
End Class
