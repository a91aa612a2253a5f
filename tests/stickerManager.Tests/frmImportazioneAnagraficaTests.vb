Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Reflection.Emit
Imports stickerManager.Manager

''' <summary>
''' frmImportazioneAnagrafica con il gestore Dranetro: importaArticoli esegue import.sql e
''' importAllegati.sql attraverso la ServerConnection (SMO) sul database di prova.
''' I gestori leggono gli script e la configurazione da Application.StartupPath, che nel processo
''' dei test è la cartella del testhost: l'importazione gira perciò in un processo figlio avviato
''' da un piccolo eseguibile scritto nella cartella dei test, accanto a stickerManager.exe, come il
''' programma quando parte dalla sua cartella.
''' </summary>
<Collection("db")>
Public Class frmImportazioneAnagraficaTests

    Private Shared ReadOnly Chiavi As String() = {"TSTIMP01", "TSTIMP02", "TSTIMP03"}

    <Fact>
    Public Sub Importa_TreArticoliInAppoggio_UnoPresenteDueNuovi_IlSecondoGiroNonCambiaNulla()
        ' TSTIMP01 è già in anagrafica; tutti e tre sono nella tabella di appoggio.
        Esegui("INSERT INTO Articolo (UserIns, DataIns, Stato, ChiaveArticolo, Speciale, A001) VALUES (N'test', GETDATE(), N'TEST', @chiave, 0, N'vecchio')", Chiavi(0))
        For Each chiave As String In Chiavi
            Esegui("INSERT INTO ImportArticolo (ChiaveArticolo, A001, A002) VALUES (@chiave, N'nuovo ' + @chiave, N'importato')", chiave)
        Next
        Dim eseguibile As String = CreaEseguibile()

        Assert.Equal(Global.stickerManager.My.Resources.LocalizedStrings.frmImportazioneAnagrafica_002, ImportaInProcessoFiglio(eseguibile))
        Dim primoGiro As List(Of String) = LeggiArticoli()
        Assert.Equal({"TSTIMP01|nuovo TSTIMP01|importato", "TSTIMP02|nuovo TSTIMP02|importato", "TSTIMP03|nuovo TSTIMP03|importato"},
                     primoGiro.Select(Function(r) r.Substring(r.IndexOf("|"c) + 1)).ToArray())

        Assert.Equal(Global.stickerManager.My.Resources.LocalizedStrings.frmImportazioneAnagrafica_002, ImportaInProcessoFiglio(eseguibile))
        Assert.Equal(primoGiro, LeggiArticoli())
    End Sub

    ''' <summary>
    ''' Nel processo figlio: impostazioni del programma (Dranetro), poi la maschera importa;
    ''' scrive il testo di stato che mostra. Esce con 0 se importaArticoli ha dato True.
    ''' </summary>
    Public Shared Function ImportaComeIlProgramma() As Integer
        CFGManager.caricaImpostazioni()
        If CFGManager.ProduzioneManager <> "DranetroImportManager" Then CFGManager.ProduzioneManager = "DranetroImportManager"
        Using f As New frmImportazioneAnagrafica
            Dim esito As Boolean = f.importa()
            Console.WriteLine(f.lblStato.Text)
            Return If(esito, 0, 1)
        End Using
    End Function

    Private Shared Function ImportaInProcessoFiglio(ByVal eseguibile As String) As String
        Dim info As New ProcessStartInfo("mono", """" & eseguibile & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.WorkingDirectory = Path.GetDirectoryName(eseguibile)
        Using p As Process = Process.Start(info)
            Dim uscita As String = p.StandardOutput.ReadToEnd()
            If Not p.WaitForExit(120000) Then p.Kill()
            Assert.Equal(0, p.ExitCode)
            Return uscita.Trim()
        End Using
    End Function

    ''' <summary>Un eseguibile il cui Main chiama ImportaComeIlProgramma, nella cartella dei test.</summary>
    Private Shared Function CreaEseguibile() As String
        Dim cartella As String = AppDomain.CurrentDomain.BaseDirectory
        Dim nome As New AssemblyName("importaAnagraficaProva")
        Dim assembly As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(nome, AssemblyBuilderAccess.Save, cartella)
        Dim modulo As ModuleBuilder = assembly.DefineDynamicModule(nome.Name, nome.Name & ".exe")
        Dim tipo As TypeBuilder = modulo.DefineType("Programma", TypeAttributes.Public Or TypeAttributes.Class)
        Dim main As MethodBuilder = tipo.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, GetType(Integer), Type.EmptyTypes)
        Dim il As ILGenerator = main.GetILGenerator()
        il.Emit(OpCodes.Call, GetType(frmImportazioneAnagraficaTests).GetMethod("ImportaComeIlProgramma"))
        il.Emit(OpCodes.Ret)
        tipo.CreateType()
        assembly.SetEntryPoint(main, PEFileKinds.ConsoleApplication)
        assembly.Save(nome.Name & ".exe")
        Return Path.Combine(cartella, nome.Name & ".exe")
    End Function

    ''' <summary>Le righe di Articolo delle chiavi di prova: ID|chiave|A001|A002, per chiave.</summary>
    Private Shared Function LeggiArticoli() As List(Of String)
        Dim righe As New List(Of String)
        Using cn As New SqlConnection(Global.stickerManager.My.MySettings.Default.stickerDBConnectionString)
            cn.Open()
            Using cmd As New SqlCommand("SELECT ID, ChiaveArticolo, A001, A002 FROM Articolo WHERE ChiaveArticolo LIKE N'TSTIMP%' ORDER BY ChiaveArticolo, ID", cn)
                Using rd As SqlDataReader = cmd.ExecuteReader()
                    While rd.Read()
                        righe.Add(String.Join("|", rd(0), rd(1), rd(2), rd(3)))
                    End While
                End Using
            End Using
        End Using
        Return righe
    End Function

    Private Shared Sub Esegui(ByVal sql As String, ByVal chiave As String)
        Using cn As New SqlConnection(Global.stickerManager.My.MySettings.Default.stickerDBConnectionString)
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.Parameters.AddWithValue("@chiave", chiave)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Class
