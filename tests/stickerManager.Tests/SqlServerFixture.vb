Imports System.Diagnostics
Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' Starts the SQL Server stand-in (stubs/SqlServer) on 127.0.0.1:14330, the port of the program's
''' connection strings, on a fresh data folder made from the shipped scripts (src/Database).
''' </summary>
Public Class SqlServerFixture
    Implements IDisposable

    Public Const Porta As Integer = 14330
    Private _processo As Process

    Public Sub New()
        Environment.SetEnvironmentVariable("MONO_IOMAP", "all")
        Dim radice As String = CartellaRadice()
        Dim dati As String = Path.Combine(Path.GetTempPath(), "stickerManager-test-" & Process.GetCurrentProcess().Id)
        If Directory.Exists(dati) Then Directory.Delete(dati, True)
        Directory.CreateDirectory(dati)
        Dim exe As String = Path.Combine(radice, "stubs", "SqlServer", "bin", "Debug", "net48", "SqlServer.exe")
        Dim info As New ProcessStartInfo("mono", String.Format("""{0}"" {1} ""{2}"" ""{3}""", exe, Porta, dati, Path.Combine(radice, "src", "Database")))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        _processo = Process.Start(info)
        Dim riga As String = _processo.StandardOutput.ReadLine()
        If riga Is Nothing OrElse Not riga.StartsWith("listening") Then Throw New Exception("SQL Server stand-in not started: " & riga)
    End Sub

    ''' <summary>The checkout's root: the folder holding src/ and stubs/ above the test assembly.</summary>
    Public Shared Function CartellaRadice() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While d IsNot Nothing AndAlso Not Directory.Exists(Path.Combine(d.FullName, "stubs"))
            d = d.Parent
        End While
        Return d.FullName
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _processo IsNot Nothing AndAlso Not _processo.HasExited Then _processo.Kill()
    End Sub
End Class

<CollectionDefinition("db")>
Public Class DbCollection
    Implements ICollectionFixture(Of SqlServerFixture)
End Class
