Imports System.IO
Imports System.Windows.Forms
Imports Janus.Windows.ExplorerBar

''' <summary>
''' Strumenti > Lingua del programma come da frmMain: frmLingua chiede con frmMsgBox.MostraMessaggio;
''' No non cambia nulla; Si cambia la lingua attiva, lo dice e chiude la finestra, poi frmMain chiama
''' Application.Restart, che il test ferma lì: Restart legge prima la cartella di lavoro, che il test
''' ha cancellato.
''' </summary>
<Collection("db")>
Public Class DialoghiTests

    <Fact>
    Public Sub CambioLinguaChiestoConSiNo()
        Dim culturaUI As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentUICulture
        Dim errore As Exception = Nothing
        Dim lingua As frmLingua = Nothing
        Using principale As New frmMain, timer As New Timer With {.Interval = 150}
            principale.Show()
            ' Nella finestra aperta dal menu: inglese, Salva, poi Esci se la finestra è ancora aperta.
            AddHandler timer.Tick, Sub()
                                       Dim f As frmLingua = Application.OpenForms.OfType(Of frmLingua)().FirstOrDefault(Function(x) x.Visible)
                                       If f Is Nothing Then Return
                                       timer.Stop()
                                       lingua = f
                                       Try
                                           f.cmbLingue.SelectedValue = "1033_en-US"
                                           f.btnSalva.PerformClick()
                                       Catch ex As Exception
                                           errore = ex
                                       End Try
                                       If f.Visible Then f.btnEsci.PerformClick()
                                       timer.Start()
                                   End Sub
            timer.Start()
            Dim voce = principale.GetType().GetMethod("BarraMenu_ItemClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim apri As Action = Sub() voce.Invoke(principale, New Object() {principale.BarraMenu, New ItemEventArgs(New ExplorerBarItem With {.Key = "GestioneLingua"})})

            Using risposta As New RispostaMessaggio("No")
                apri()
                Assert.Equal(New String() {stickerManager.My.Resources.LocalizedStrings.frmLingua_001 & "English?"}, risposta.Testi.ToArray())
            End Using
            Assert.Equal("1040_it-IT", LocalizationManager.leggiChiaveLinguaBase())

            Dim lavoro As String = Environment.CurrentDirectory
            Dim vuota As String = Path.Combine(Path.GetTempPath(), "stickerManager-restart-" & Guid.NewGuid().ToString("N"))
            Try
                Using risposta As New RispostaMessaggio("Si")
                    Directory.CreateDirectory(vuota)
                    Environment.CurrentDirectory = vuota
                    Directory.Delete(vuota)
                    ' Il riavvio parte da frmMain, a finestra della lingua chiusa.
                    Assert.ThrowsAny(Of Exception)(apri)
                    Assert.Null(errore)
                    Assert.Empty(Application.OpenForms.OfType(Of frmLingua)().Where(Function(x) x.Visible))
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
            principale.Close()
        End Using
        ' La finestra predefinita, chiusa con OK, non resta agli altri test.
        lingua.Dispose()
        Assert.Equal("1040_it-IT", LocalizationManager.leggiChiaveLinguaBase())
    End Sub

    ''' <summary>Nuova produzione: Salva con la testata vuota dà l'avviso; la finestra chiusa senza
    ''' conferma non dà nessuna testata.</summary>
    <Fact>
    Public Sub CampiObbligatoriChiusiSenzaConferma()
        Using risposta As New RispostaMessaggio("OK"), timer As New Timer With {.Interval = 150}
            AddHandler timer.Tick, Sub()
                                       Dim d As dlgCampiObbligatoriProduzione = Application.OpenForms.OfType(Of dlgCampiObbligatoriProduzione)().FirstOrDefault(Function(x) x.Visible)
                                       If d Is Nothing Then Return
                                       timer.Stop()
                                       d.btnSalva.PerformClick()
                                       d.Close()
                                   End Sub
            timer.Start()
            Assert.Null(dlgCampiObbligatoriProduzione.getCampiObbligatori(""))
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.dlgCampiObbligatoriProduzione_001, risposta.Testo)
        End Using
    End Sub
End Class
