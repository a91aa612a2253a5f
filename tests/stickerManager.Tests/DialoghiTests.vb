Imports System.IO

''' <summary>
''' frmMsgBox.MostraMessaggio's answer as frmLingua's Salva uses it: No changes nothing; Si changes
''' the active language and tells the user, then Application.Restart would start the process again.
''' The test stops it there: Restart reads the working folder first, and the test has deleted it.
''' </summary>
<Collection("db")>
Public Class DialoghiTests

    <Fact>
    Public Sub CambioLinguaChiestoConSiNo()
        Dim culturaUI As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Using f As New frmLingua
            f.Show()
            f.cmbLingue.SelectedValue = "1033_en-US"

            Using risposta As New RispostaMessaggio("No")
                f.btnSalva.PerformClick()
                Assert.Equal(New String() {stickerManager.My.Resources.LocalizedStrings.frmLingua_001 & f.cmbLingue.Text & "?"}, risposta.Testi.ToArray())
            End Using
            Assert.Equal("1040_it-IT", LocalizationManager.leggiChiaveLinguaBase())

            Dim lavoro As String = Environment.CurrentDirectory
            Dim vuota As String = Path.Combine(Path.GetTempPath(), "stickerManager-restart-" & Guid.NewGuid().ToString("N"))
            Try
                Using risposta As New RispostaMessaggio("Si")
                    Directory.CreateDirectory(vuota)
                    Environment.CurrentDirectory = vuota
                    Directory.Delete(vuota)
                    Assert.ThrowsAny(Of Exception)(Sub() f.btnSalva.PerformClick())
                    Assert.Equal(2, risposta.Testi.Count)
                    Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmLingua_002, risposta.Testo)
                End Using
                Assert.Equal("1033_en-US", LocalizationManager.leggiChiaveLinguaBase())
                Assert.Equal(1033, Threading.Thread.CurrentThread.CurrentUICulture.LCID)
            Finally
                Environment.CurrentDirectory = lavoro
                LocalizationManager.cambiaLinguaBase(1040)
                Threading.Thread.CurrentThread.CurrentUICulture = culturaUI
            End Try
        End Using
        Assert.Equal("1040_it-IT", LocalizationManager.leggiChiaveLinguaBase())
    End Sub
End Class
