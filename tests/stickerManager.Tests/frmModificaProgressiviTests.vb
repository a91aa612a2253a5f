''' <summary>
''' frmModificaProgressivi: il contatore cambiato dalla finestra (setMatricolaSeMinore) resta e le
''' matricole successive lo seguono; un valore più basso viene rifiutato e il contatore resta com'era.
''' </summary>
<Collection("db")>
Public Class frmModificaProgressiviTests

    Private Shared Function contatore(ByVal articolo As String) As Integer?
        Return New ContatoriMatricoleDataContext().Matricole.Where(Function(m) m.ChiaveArticolo = articolo).ToList().Single().Contatore
    End Function

    <Fact>
    Public Sub ContatoreCambiatoEValoreRifiutato()
        Dim articolo As String = "PRG" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Come un'importazione di produzione: 5 matricole della settimana 12/2026 (1..5).
        Assert.Equal(1, New ContatoriMatricoleDataContext().getMatricola(articolo, 12, "2026", 5))

        Using risposta As New RispostaMessaggio("OK"), f As New frmModificaProgressivi
            f.Show()
            Assert.Contains(f.grdMatricole.GetRows(), Function(r) CStr(r.Cells("ChiaveArticolo").Value) = articolo AndAlso CInt(r.Cells("Contatore").Value) = 6)

            f.txtChiaveArticolo.Text = articolo
            f.nudSettimana.Value = 12
            f.txtAnno.Text = "2026"
            f.nudContatore.Value = 100
            f.impostaContatore()
            Assert.Equal(100, contatore(articolo))
            ' Le matricole successive dell'articolo in quella settimana partono dal contatore.
            Assert.Equal(100, New ContatoriMatricoleDataContext().getMatricola(articolo, 12, "2026", 2))
            Assert.Equal(102, contatore(articolo))

            f.nudContatore.Value = 50
            f.impostaContatore()
            Assert.Equal(102, contatore(articolo))
            Assert.Equal(102D, f.nudContatore.Value)
            Assert.Empty(risposta.Testi)
        End Using
    End Sub
End Class
