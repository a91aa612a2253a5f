' The raw-printing helper that EsportaRiepilogativo calls. Here the system spooler is CUPS, reached through its lp command.

''' <summary>
''' Sends a file's bytes unchanged (e.g. ZPL for a label printer) to a named print queue.
''' </summary>
Public Class RawPrinterHelper

    ''' <summary>
    ''' Queues the file on printer as a raw job titled nomeDocumento
    ''' (lp -d printer -o raw -t nomeDocumento file). True when lp accepts the job (exit code 0);
    ''' False when it refuses it or cannot be started.
    ''' </summary>
    Public Shared Function SendFileToPrinter(ByVal printer As String, ByVal file As String, ByVal nomeDocumento As String) As Boolean
        Dim info As New ProcessStartInfo("lp", String.Format("-d {0} -o raw -t {1} {2}", virgolette(printer), virgolette(nomeDocumento), virgolette(file)))
        info.UseShellExecute = False
        info.CreateNoWindow = True
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        Try
            Using p As Process = Process.Start(info)
                p.StandardOutput.ReadToEnd()
                p.StandardError.ReadToEnd()
                p.WaitForExit()
                Return p.ExitCode = 0
            End Using
        Catch ex As System.ComponentModel.Win32Exception
            ' lp is not installed or cannot be run.
            Return False
        End Try
    End Function

    Private Shared Function virgolette(ByVal testo As String) As String
        Return """" & testo.Replace("\", "\\").Replace("""", "\""") & """"
    End Function
End Class
