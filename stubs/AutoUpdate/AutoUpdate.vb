' Stand-in for AutoUpdate.AutoUpdate (an outside update client and its server, not to be had),
' written for this project: it reads releases from a folder on this machine only and sends
' nothing over the network.
Imports System.IO
Imports System.Net
Imports System.Reflection

Namespace AutoUpdate

    Public Class AutoUpdate

        ''' <summary>Name of the file, in the release folder, whose first non-empty line is the published version.</summary>
        Public Const VersionFile As String = "version.txt"

        ''' <summary>
        ''' Looks at the release folder remotePath (a local path, a file:// URI, or a UNC path on this
        ''' machine: \\localhost\..., \\127.0.0.1\...). A subfolder named after a plant of listaStabilimenti
        ''' holding its own version.txt is that plant's release and comes first. When the published version
        ''' is newer than the running program's (the entry assembly's), the release folder's files (not its
        ''' subfolders) are copied next to the program, any file they replace being kept as name.old, and
        ''' the answer is True. Addresses of other machines and http(s) addresses are not reached: False.
        ''' localIPPing, remoteProxy and remoteProxyPort serve network access, which this stand-in never makes.
        ''' </summary>
        Public Function AutoUpdate(ByVal remotePath As String, ByVal localIPPing As String, ByVal remoteProxy As String,
                                   ByVal remoteProxyPort As String, ByVal listaStabilimenti As List(Of String)) As Boolean
            Dim folder As String = LocalFolder(remotePath)
            If folder Is Nothing OrElse Not Directory.Exists(folder) Then Return False

            If listaStabilimenti IsNot Nothing Then
                For Each stabilimento As String In listaStabilimenti
                    If Not String.IsNullOrEmpty(stabilimento) AndAlso File.Exists(Path.Combine(folder, stabilimento, VersionFile)) Then
                        folder = Path.Combine(folder, stabilimento)
                        Exit For
                    End If
                Next
            End If

            Dim versionPath As String = Path.Combine(folder, VersionFile)
            If Not File.Exists(versionPath) Then Return False
            Dim published As New Version(File.ReadAllLines(versionPath).First(Function(l) l.Trim() <> "").Trim())

            Dim program As Assembly = If(Assembly.GetEntryAssembly(), Assembly.GetCallingAssembly())
            If published <= program.GetName().Version Then Return False

            Dim target As String = Path.GetDirectoryName(program.Location)
            For Each f As String In Directory.GetFiles(folder)
                If String.Equals(Path.GetFileName(f), VersionFile, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim dest As String = Path.Combine(target, Path.GetFileName(f))
                If File.Exists(dest) Then
                    ' A running program's files cannot be overwritten on Windows, but they can be renamed.
                    If File.Exists(dest & ".old") Then File.Delete(dest & ".old")
                    File.Move(dest, dest & ".old")
                End If
                File.Copy(f, dest)
            Next
            Return True
        End Function

        ''' <summary>The folder remotePath names when it is on this machine; Nothing otherwise.</summary>
        Private Shared Function LocalFolder(ByVal remotePath As String) As String
            If String.IsNullOrWhiteSpace(remotePath) Then Return Nothing
            Dim p As String = remotePath.Trim()
            If p.Contains("://") Then
                Dim u As Uri = Nothing
                If Not Uri.TryCreate(p, UriKind.Absolute, u) OrElse Not u.IsFile Then Return Nothing
                If u.Host <> "" AndAlso Not IsThisMachine(u.Host) Then Return Nothing
                p = u.LocalPath
            ElseIf p.StartsWith("\\") OrElse p.StartsWith("//") Then
                If Not IsThisMachine(p.Substring(2).Split("\"c, "/"c)(0)) Then Return Nothing
            End If
            If Path.DirectorySeparatorChar = "/"c Then p = p.Replace("\"c, "/"c)
            Return p
        End Function

        Private Shared Function IsThisMachine(ByVal host As String) As Boolean
            Dim ip As IPAddress = Nothing
            Return String.Equals(host, "localhost", StringComparison.OrdinalIgnoreCase) OrElse
                (IPAddress.TryParse(host.Trim("["c, "]"c), ip) AndAlso IPAddress.IsLoopback(ip))
        End Function

    End Class

End Namespace
