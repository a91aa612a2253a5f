Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Le finestre piccole (linee, kit, traduzioni, lingua, esportazione dati, segnalazioni): ognuna
''' salva con il proprio codice e quel che salva si ritrova nel database o nel file.
''' </summary>
<Collection("db")>
Public Class SchermateTests
    Implements IDisposable

    ''' <summary>
    ''' Il test non ha un ciclo dei messaggi: quelli rimasti delle finestre chiuse vanno smaltiti,
    ''' altrimenti il prossimo ShowDialog (frmMsgBox) ritorna subito (visto dopo le linee).
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit disposes the test class after each Fact, so every test ends by draining the
        ' pending Windows messages left by the forms it closed.
        Application.DoEvents()
    End Sub

    ''' <summary>Il pulsante "nuovo record" della griglia (quello che l'utente preme).</summary>
    Private Shared Sub NuovoRecord(ByVal grd As Janus.Windows.GridEX.GridEX)
        ' Single throws if the grid has no button whose text contains "Nuovo", or more than one,
        ' so a change to the grid's buttons fails here instead of pressing the wrong one.
        grd.Controls.OfType(Of Button)().Single(Function(b) b.Text.Contains("Nuovo")).PerformClick()
    End Sub

    <Fact>
    Public Sub LineeAggiuntaDoppioneESalvataggio()
        ' Loads the settings first, because CodStabilimento is read right after and the dialog
        ' works on the current plant.
        Manager.CFGManager.caricaImpostazioni()
        ' "T" plus six hex digits of a new GUID, for example "T3fa9c1", keeps this run's lines
        ' apart from rows left by other runs; the query below filters on this prefix.
        Dim linea As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Leading zeros are removed, so "004" becomes "4", because the saved rows are compared
        ' with Stabilimento in this form.
        Dim stab As String = Manager.CFGManager.CodStabilimento.TrimStart("0"c)
        ' risposta is given the answer "Si" and gathers the message texts that the assertions
        ' compare; both objects live until End Using, after OK has saved.
        Using risposta As New RispostaMessaggio("Si"), f As New dlgGestioneLinee(Nothing)
            f.Show()
            ' The first click opens a new row, and the next line writes the line code into the
            ' current row.
            NuovoRecord(f.grdLineeProd)
            f.grdLineeProd.GetRow().Cells("Linea").Value = linea
            ' The second click commits the first row and opens another one, which gets the same
            ' code.
            NuovoRecord(f.grdLineeProd)
            ' La stessa linea una seconda volta: rifiutata con il suo messaggio.
            f.grdLineeProd.GetRow().Cells("Linea").Value = linea
            ' This click tries to commit the duplicate, and the dialog rejects it with
            ' dlgGestioneLinee_003.
            NuovoRecord(f.grdLineeProd)
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.dlgGestioneLinee_003, risposta.Testo)
            ' With the "B" suffix the pending row is distinct, so OK can save both rows.
            f.grdLineeProd.GetRow().Cells("Linea").Value = linea & "B"
            f.btnOK.PerformClick()
            Assert.Equal(DialogResult.OK, f.DialogResult)
            ' Exactly one message in the whole dialog: the duplicate warning, so OK raised nothing
            ' else.
            Assert.Equal(New String() {stickerManager.My.Resources.LocalizedStrings.dlgGestioneLinee_003}, risposta.Testi.ToArray())
        End Using
        ' A new data context reads what reached the database; StartsWith(linea) matches both linea
        ' and linea & "B".
        Dim salvate = New stickerDBDataContext().GestioneLineeProd.Where(Function(l) l.Stabilimento = stab AndAlso l.Linea.StartsWith(linea)).ToList()
        Assert.Equal(New String() {linea, linea & "B"}, salvate.Select(Function(l) l.Linea).OrderBy(Function(s) s).ToArray())
        Using f As New dlgGestioneLinee(Nothing)
            f.Show()
            ' A second dialog on the same database must load both lines back into its grid.
            Assert.Equal(2, f.grdLineeProd.GetRows().Count(Function(r) CStr(r.Cells("Linea").Value).StartsWith(linea)))
        End Using
    End Sub

    <Fact>
    Public Sub KitSalvatoDopoLaDomanda()
        ' "K" plus six hex digits gives a client kit code that no other row uses.
        Dim kit As String = "K" & Guid.NewGuid().ToString("N").Substring(0, 6)
        Using risposta As New RispostaMessaggio("Si"), f As New frmGestioneKit
            f.Show()
            ' The second column is the client code and the third is CodiceKit ("KIT-" plus the
            ' code), as the Select below shows.
            f.StickerDB_ForniDataSet.Tables("GestionaleKit").Rows.Add("04", kit, "KIT-" & kit, Nothing)
            f.btnOK.PerformClick()
            ' OK with unsaved rows asks frmGestioneKit_002; the "Si" answer lets the save go
            ' ahead.
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmGestioneKit_002, risposta.Testo)
            ' After a confirmed OK, a closed form and a hidden form are both accepted.
            Assert.True(f.IsDisposed OrElse Not f.Visible)
        End Using
        Using risposta As New RispostaMessaggio("Si"), f As New frmGestioneKit
            f.Show()
            ' The filter is built by concatenation, which is fine here because kit holds only a
            ' letter and hex digits; Single requires exactly one saved row.
            Assert.Equal("KIT-" & kit, f.StickerDB_ForniDataSet.Tables("GestionaleKit").Select("CodiceKitCliente = '" & kit & "'").Single()("CodiceKit"))
            ' Una modifica nella griglia: uscendo viene chiesto se lasciarla.
            f.GridEX1.Row = f.GridEX1.GetRows().First(Function(r) CStr(r.Cells("CodiceKitCliente").Value) = kit).RowIndex
            f.GridEX1.GetRow().Cells("CodiceKit").Value = "ALTRO"
            ' Leaving with the uncommitted edit must raise frmGestioneKit_001.
            f.btnEsci.PerformClick()
            Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmGestioneKit_001, risposta.Testo)
        End Using
    End Sub

    <Fact>
    Public Sub TraduzioneSalvataPerRiga()
        Manager.CFGManager.caricaImpostazioni()
        Using risposta As New RispostaMessaggio("OK"), f As New frmGestioneLingua
            f.Show()
            ' Each language column is keyed by LCID and culture name, for example "1040_it-IT";
            ' the Articolo/Stato row comes from the database, not from this test.
            Dim riga = f.grdTraduzioni.GetRows().First(Function(r) CStr(r.Cells("Tabella").Value) = "Articolo" AndAlso CStr(r.Cells("CampoInterno").Value) = "Stato")
            Assert.Equal("Stato", riga.Cells("1040_it-IT").Value)
            ' La categoria si sceglie dall'elenco di DesVar (Chiave Categoria_1).
            Assert.True(f.grdTraduzioni.RootTable.Columns("Categoria_1").HasValueList)
            ' Only the French column changes; Testi must stay empty, so the save shows no message
            ' at all.
            riga.Cells("1036_fr-FR").Value = "Statut"
            f.cmdSalva.PerformClick()
            Assert.Empty(risposta.Testi)
        End Using
        ' A fresh form reloads from the database, so the checks below prove the save reached it.
        Using f As New frmGestioneLingua
            f.Show()
            Dim riga = f.grdTraduzioni.GetRows().First(Function(r) CStr(r.Cells("Tabella").Value) = "Articolo" AndAlso CStr(r.Cells("CampoInterno").Value) = "Stato")
            Assert.Equal("Statut", riga.Cells("1036_fr-FR").Value)
            ' The test never sets the category; the value read here comes from the stored row.
            Assert.Equal("Anagrafica", riga.Cells("Categoria_1").Value)
        End Using
    End Sub

    <Fact>
    Public Sub LinguaCambiataFinoAlRiavvio()
        ' The thread's UI culture is saved so Finally can put it back for later tests.
        Dim cultura = Threading.Thread.CurrentThread.CurrentUICulture
        Try
            LocalizationManager.settaLinguaBase()
            Using risposta As New RispostaMessaggio("Si"), f As New frmLingua
                f.Show()
                ' After settaLinguaBase, the form shows culture 1040 as the current language.
                Assert.Equal(New Globalization.CultureInfo(1040).DisplayName, f.txtLinguaCorrente.Text)
                ' The value uses the same LCID_name key as the translation columns.
                f.cmbLingue.SelectedValue = "1033_en-US"
                ' salvaLingua is called directly; its question frmLingua_002 is answered "Si", and
                ' it must return True.
                Assert.True(f.salvaLingua())
                Assert.Equal(stickerManager.My.Resources.LocalizedStrings.frmLingua_002, risposta.Testo)
                Assert.Equal("1033_en-US", LocalizationManager.leggiChiaveLinguaBase())
                ' L'elenco delle culture finisce nel file indicato dal codice.
                f.cmdEsporta.PerformClick()
                ' The export goes to MyDocuments, in a file named after the selected language key.
                Dim fileLingue = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Lingua_1033_en-US.txt")
                Dim lista = File.ReadAllLines(fileLingue)
                ' The file is deleted before the assertion, so a failing check leaves no file
                ' behind.
                File.Delete(fileLingue)
                ' Each exported line is key, tab, display name.
                Assert.Contains("1040_it-IT" & vbTab & New Globalization.CultureInfo(1040).DisplayName, lista)
            End Using
        Finally
            ' Base language 1040 is restored so the other tests still start from Italian.
            LocalizationManager.cambiaLinguaBase(1040)
            Threading.Thread.CurrentThread.CurrentUICulture = cultura
        End Try
    End Sub

    <Fact>
    Public Sub EsportazioneDatiSuFile()
        ' A unique temp path, so parallel or repeated runs never read each other's export.
        Dim percorso As String = Path.Combine(Path.GetTempPath(), "esportazione-" & Guid.NewGuid().ToString("N") & ".xls")
        Using risposta As New RispostaMessaggio("Si"), f As New frmEsportazioneDati
            f.Show()
            ' La query salvata (DesVar Chiave Query) riempie la griglia.
            Assert.Equal(4, f.grdQuery.GetRows().Length)
            ' RispostaFile keeps typing percorso into the save dialog and pressing Save while the
            ' export waits in ShowDialog.
            Using file As New RispostaFile(f.xlsSaveFile, percorso)
                f.btnEsporta.PerformClick()
            End Using
            Assert.Equal("Esportazione Terminata", risposta.Testo)
        End Using
        ' The file is read after the form is disposed; the column name and a German value show the
        ' query's rows were written.
        Dim testo = File.ReadAllText(percorso)
        Assert.Contains("NomeLingua", testo)
        Assert.Contains("Deutsch", testo)
        File.Delete(percorso)
    End Sub

    <Fact>
    Public Sub SegnalazioniEsportateInTxt()
        Dim percorso As String = Path.Combine(Path.GetTempPath(), "segnalazioni-" & Guid.NewGuid().ToString("N") & ".txt")
        Using f As New dlgSegnalazioni
            ' The warnings are added before Show, and the export must write them one per line in
            ' the same order.
            f.grdSegnalazione.AddItem("primo avviso")
            f.grdSegnalazione.AddItem("secondo avviso")
            f.Show()
            Using file As New RispostaFile(f.dlgSaveFileTXT, percorso)
                f.cmdEsportaSegnalazioni.PerformClick()
            End Using
        End Using
        Assert.Equal(New String() {"primo avviso", "secondo avviso"}, File.ReadAllLines(percorso))
        File.Delete(percorso)
    End Sub
End Class

''' <summary>
''' Finché è in vita risponde alla finestra di scelta file di Mono (modale) scrivendo il percorso
''' indicato e premendo Salva.
''' </summary>
Friend Class RispostaFile
    Implements IDisposable

    ''' <summary>
    ''' A Windows Forms timer ticks through the UI message loop, so it also fires inside the modal
    ''' loop of the file dialog that blocks PerformClick.
    ''' </summary>
    Private WithEvents timer As New Timer With {.Interval = 100}
    Private ReadOnly dialogo As FileDialog
    Private ReadOnly percorso As String

    Public Sub New(ByVal dialogo As FileDialog, ByVal percorso As String)
        Me.dialogo = dialogo
        Me.percorso = percorso
        ' Ticks before the dialog appears do nothing, because of the visibility check in
        ' timer_Tick.
        timer.Start()
    End Sub

    Private Function Campo(Of T)(ByVal nome As String) As T
        ' Reads a non-public instance field of FileDialog by name; the names are those of Mono's
        ' dialog, as the class summary says.
        Return DirectCast(GetType(FileDialog).GetField(nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialogo), T)
    End Function

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim nome = Campo(Of ComboBox)("fileNameComboBox")
        ' Nothing is done until the name box exists on a visible form; after Save closes the
        ' dialog, the later ticks return here.
        If nome Is Nothing OrElse nome.FindForm() Is Nothing OrElse Not nome.FindForm().Visible Then Return
        nome.Text = percorso
        ' Pressing Save closes the dialog, so ShowDialog returns to the code that called it.
        Campo(Of Button)("openSaveButton").PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the timer stops its ticks, so it cannot answer a later dialog.
        timer.Dispose()
    End Sub
End Class
