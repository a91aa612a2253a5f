Imports System.IO
Imports System.Windows.Forms
Imports Janus.Windows.ExplorerBar
Imports stickerManager.Manager

''' <summary>
''' frmMain's start as the program runs it: New (culture of the active language, settings), Load
''' (title with the language's name, log4net from My.Settings.Log4NetConfig writing under the
''' program's folder, user and ticking clock in the status bar, menu shown by the settings), Shown
''' (the update check against an address that is not this machine answers False, the window stays;
''' a failing check is logged and reported);
''' then every menu item and Ctrl+Alt+Shift+I open their window.
''' </summary>
<Collection("db")>
Public Class AvvioTests

    <Fact>
    Public Sub AvvioMenuEImpostazioni()
        Threading.Thread.CurrentPrincipal = New Security.Principal.WindowsPrincipal(Security.Principal.WindowsIdentity.GetCurrent())
        Using risposta As New RispostaMessaggio("OK"), f As New frmMain
            Assert.Equal(1040, Threading.Thread.CurrentThread.CurrentUICulture.LCID)
            f.Show()
            Application.DoEvents()
            Assert.True(f.Visible)
            Assert.EndsWith("(Italiano)", f.Text)
            Assert.Empty(risposta.Testi)

            Dim appender = log4net.LogManager.GetRepository().GetAppenders().OfType(Of log4net.Appender.FileAppender)().Single()
            Assert.StartsWith(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log"), appender.File)
            Assert.True(File.Exists(appender.File))

            Assert.NotEqual("", f.StatusBar.Panels.Item("UserName").Text)
            Dim ora As String = Aspetta(300, Function() f.StatusBar.Panels.Item("DataOra").Text)
            Assert.Contains(Now.ToShortDateString, ora)
            Assert.NotEqual(ora, Aspetta(1100, Function() f.StatusBar.Panels.Item("DataOra").Text))

            ' Generale.xml: production import on, all groups shown, serial counter hidden.
            Assert.Equal(New String() {"Anagrafiche", "Produzione", "Stampa", "Tools"}, f.BarraMenu.Groups.Cast(Of ExplorerBarGroup)().Where(Function(g) g.Visible).Select(Function(g) g.Key).ToArray())
            Assert.Equal(13, VociVisibili(f).Count)
            Assert.DoesNotContain("ContatoreMatricole", VociVisibili(f))

            ' Each visible item and the settings key open their window; the tests close it.
            Dim aperte As New List(Of String)
            Using chiudi As New ChiudiFinestre(f, aperte)
                For Each b As Button In f.BarraMenu.Controls.OfType(Of Button)().Where(Function(c) TypeOf c.Tag Is ExplorerBarItem).ToList()
                    b.PerformClick()
                    Aspetta(300, Function() "")
                Next
                Dim tasto = f.GetType().GetMethod("frmMain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                tasto.Invoke(f, New Object() {f, New KeyEventArgs(Keys.I Or Keys.Control Or Keys.Alt Or Keys.Shift)})
            End Using
            Assert.Equal(New String() {"frmImportazioneAnagrafica", "frmArticoli", "frmImportazioneProduzione", "frmImportazioneProduzione",
                                       "frmStampaProduzione", "FileDialog", "dlgGestioneLinee", "frmGestioneModuliPDF", "frmGestioneLingua",
                                       "frmDesvar", "frmLingua", "frmGestioneKit", "frmEsportazioneDati", "frmImpostazioni"}, aperte.ToArray())
            f.Close()
        End Using

        ' Only exports: just the Stampa group, with only the package import (ImportaProduzioni);
        ' the serial counter follows AbilitaModificaMatricola. An update folder on this machine
        ' with an unreadable version: the failure is logged and reported, the window stays.
        Dim rilascio As String = Path.Combine(Environment.CurrentDirectory, "rilascio")
        Directory.CreateDirectory(rilascio)
        File.WriteAllText(Path.Combine(rilascio, "version.txt"), "non-una-versione")
        Try
            CFGManager.VisualizzaSoloEsportazioni = True
            CFGManager.AbilitaModificaMatricola = True
            Using risposta As New RispostaMessaggio("OK"), f As New frmMain
                f.RemotePath = rilascio
                f.Show()
                Aspetta(300, Function() "")
                Assert.True(f.Visible)
                Assert.Equal(New String() {stickerManager.My.Resources.LocalizedStrings.frmMain_SegnalazioneErroreAutoUpdate}, risposta.Testi.ToArray())
                Dim appender = log4net.LogManager.GetRepository().GetAppenders().OfType(Of log4net.Appender.FileAppender)().Single()
                Assert.Contains("ERROR frmMain - Errore nel controllo dell'aggiornamento.", File.ReadAllText(appender.File))
                Assert.Equal(New String() {"Stampa"}, f.BarraMenu.Groups.Cast(Of ExplorerBarGroup)().Where(Function(g) g.Visible).Select(Function(g) g.Key).ToArray())
                Assert.Equal(New String() {"ImportProduzione"}, VociVisibili(f).ToArray())
                f.Close()
            End Using
            CFGManager.VisualizzaSoloEsportazioni = False
            Using f As New frmMain
                f.Show()
                Assert.Contains("ContatoreMatricole", VociVisibili(f))
                Dim aperte As New List(Of String)
                Using chiudi As New ChiudiFinestre(f, aperte)
                    f.BarraMenu.Controls.OfType(Of Button)().Single(Function(b) TypeOf b.Tag Is ExplorerBarItem AndAlso CType(b.Tag, ExplorerBarItem).Key = "ContatoreMatricole").PerformClick()
                    Dim voce = f.GetType().GetMethod("BarraMenu_ItemClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    voce.Invoke(f, New Object() {f.BarraMenu, New ItemEventArgs(New ExplorerBarItem With {.Key = "Sconosciuta"})})
                    Aspetta(300, Function() "")
                End Using
                Assert.Equal(New String() {"frmModificaProgressivi"}, aperte.ToArray())
                f.Close()
            End Using
        Finally
            CFGManager.VisualizzaSoloEsportazioni = False
            CFGManager.AbilitaModificaMatricola = False
        End Try
    End Sub

    Private Shared Function VociVisibili(f As frmMain) As List(Of String)
        Return (From g In f.BarraMenu.Groups.Cast(Of ExplorerBarGroup)() Where g.Visible From i In g.Items.Cast(Of ExplorerBarItem)() Where i.Visible Select i.Key).ToList()
    End Function

    ''' <summary>Lets the form's messages run for ms milliseconds, then reads.</summary>
    Private Shared Function Aspetta(ms As Integer, leggi As Func(Of String)) As String
        Dim fine As Date = Now.AddMilliseconds(ms)
        While Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return leggi()
    End Function

    ''' <summary>Closes every window that opens over frmMain (not frmMsgBox) and notes its type.</summary>
    Private Class ChiudiFinestre
        Implements IDisposable
        Private WithEvents timer As New Timer With {.Interval = 200}
        Private ReadOnly principale As Form
        Private ReadOnly aperte As List(Of String)

        Public Sub New(principale As Form, aperte As List(Of String))
            Me.principale = principale
            Me.aperte = aperte
            timer.Start()
        End Sub

        Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
            For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If f Is principale OrElse Not f.Visible OrElse TypeOf f Is stickerManager.MSGBOX.frmMsgBox Then Continue For
                aperte.Add(If(f.GetType().Assembly Is GetType(Form).Assembly, "FileDialog", f.GetType().Name))
                f.Close()
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class
End Class
