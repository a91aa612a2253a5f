Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:14330 (the port of the program's
''' connection strings; STICKER_TEST_PORT chooses another) on a fresh data folder made from the
''' shipped scripts (src/Database). The program reads its files from Application.StartupPath, which
''' under the test host is the host's folder: the shipped ConfigurationFiles and SQLscript are
''' copied there, and the working folder (where relative output folders land) is a fresh one.
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    Public Shared ReadOnly Porta As Integer = CInt(If(Environment.GetEnvironmentVariable("STICKER_TEST_PORT"), "14330"))
    Private _processo As Process

    Public Sub New()
        Dim radice As String = CartellaRadice()
        Dim lavoro As String = Path.Combine(Path.GetTempPath(), "stickerManager-test-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(lavoro) Then Directory.Delete(lavoro, True)
        Dim dati As String = Path.Combine(lavoro, "data")
        Directory.CreateDirectory(dati)
        For Each cartella As String In New String() {"ConfigurationFiles", "SQLscript"}
            For Each destinazione As String In New String() {System.Windows.Forms.Application.StartupPath, lavoro}
                Directory.CreateDirectory(Path.Combine(destinazione, cartella))
                For Each f As String In Directory.GetFiles(Path.Combine(radice, "src", cartella))
                    File.Copy(f, Path.Combine(destinazione, cartella, Path.GetFileName(f)), True)
                Next
            Next
        Next
        Environment.CurrentDirectory = lavoro
        For Each nome As String In New String() {"StickerDB", "StickerDB_Velvoro"}
            stickerManager.My.MySettings.Default(If(nome = "StickerDB", "stickerDBConnectionString", nome & "ConnectionString")) = String.Format("Data Source=127.0.0.1,{0};Initial Catalog={1};User ID=sa;Password=sticker;Enlist=false", Porta, nome)
        Next
        stickerManager.Manager.CFGManager.caricaImpostazioni()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SqlServer.exe")
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}"" ""{3}""", exe, Porta, dati, Path.Combine(radice, "src", "Database")))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        _processo = Process.Start(info)
        Dim riga As String = _processo.StandardOutput.ReadLine()
        If riga Is Nothing OrElse Not riga.StartsWith("listening") Then Throw New Exception("SQL Server stand-in not started: " & riga)
    End Sub

    ''' <summary>The checkout's root (src/, stubs/), recorded in the test assembly when it is built.</summary>
    Public Shared Function CartellaRadice() As String
        Return GetType(SqlServerFixture).Assembly.GetCustomAttributes(GetType(System.Reflection.AssemblyMetadataAttribute), False).Cast(Of System.Reflection.AssemblyMetadataAttribute)().First(Function(a) a.Key = "Radice").Value
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _processo IsNot Nothing AndAlso Not _processo.HasExited Then _processo.Kill()
    End Sub
End Class

<CollectionDefinition("db")>
Public Class DbCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
