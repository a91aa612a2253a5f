Imports System.Windows.Forms
Imports System.IO
Imports System.Reflection
<Collection("db")>
Public Class ScratchImpForm
    <Fact>
    Public Sub FormEvdafen()
        Dim db As New stickerDBDataContext
        For Each chiave As String In {"EVF1001", "EVF1002"}
            db.Articolo.InsertOnSubmit(New Articolo With {.ChiaveArticolo = chiave, .Stato = "OK", .UserIns = "test", .DataIns = Now, .A002 = "EVDAFEN"})
        Next
        db.SubmitChanges()
        stickerManager.My.MySettings.Default("ProduzioneConfig") = "ConfigurationFiles\ProduzioneConfig_Evdafen.xml"
        Dim prima = stickerManager.Manager.CFGManager.ProduzioneManager
        stickerManager.Manager.CFGManager.ProduzioneManager = "EvdafenImportManager"
        Dim nome As String = Path.Combine(Path.GetTempPath(), "t.prn")
        File.WriteAllLines(nome, {"EVF1001             ORD1      2026-12-15CLIENTE             01      2    ", "EVF1002             ORD1      2026-12-15CLIENTE             01      1    ", "EVF1003             ORD1      2026-12-15CLIENTE             01      0    ", "EVF1004             ORD1      2026-12-15CLIENTE             01      2    "})
        Try
            Using risposta As New RispostaMessaggio("OK"), f As New frmImportazioneProduzione
                f.Show()
                Application.DoEvents()
                Dim imp As IImportazioneProduzione = CType(f.GetType().GetProperty("importProduzione", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(f, Nothing), IImportazioneProduzione)
                Dim bs As BindingSource = CType(f.GetType().GetProperty("BindingSource1", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(f, Nothing), BindingSource)
                bs.DataSource = imp.GetLstProdRiga({nome})
                Dim grid = CType(f.GetType().GetProperty("GridEXProduzione", BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Public).GetValue(f, Nothing), Janus.Windows.GridEX.GridEX)
                For Each row In grid.GetRows()
                    row.CheckState = Janus.Windows.GridEX.RowCheckState.Checked
                Next
                f.GetType().GetMethod("btnConfermaImport_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {Nothing, EventArgs.Empty})
                Console.WriteLine("MSG: " & String.Join(" | ", risposta.Testi))
                Dim db2 As New stickerDBDataContext
                For Each r In db2.ProdRiga.Where(Function(x) x.ChiaveArticolo.StartsWith("EVF")).ToList()
                    Console.WriteLine("RIGA " & r.ID & " " & r.IDProduzione & " " & r.ChiaveArticolo & " " & r.R002 & " " & r.R005 & " " & r.R008 & " q" & r.R007)
                    Dim id = r.ID
                    For Each d In db2.ProdDettaglio.Where(Function(x) x.IDProduzioneRiga = id).ToList()
                        Console.WriteLine("   DETT " & d.ID & " " & d.D002 & " " & d.D004)
                    Next
                Next
                Console.WriteLine("ART " & (ArticoloManager.findArticoloByCodice("EVF1004") IsNot Nothing))
                Console.WriteLine("TRAD " & String.Join(",", db2.TraduzioneCampo.Where(Function(t) t.Tabella = "ProdRiga" And t.Lingua = "1040_it-IT").ToList().Select(Function(t) t.Campo & "=" & t.Traduzione)))
            End Using
        Finally
            stickerManager.Manager.CFGManager.ProduzioneManager = prima
        End Try
    End Sub
End Class
