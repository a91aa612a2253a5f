' The zip helpers that the production export and import call; SharpZipLib does the work.
Imports System.IO
Imports ICSharpCode.SharpZipLib.Zip

Public Class FileUtils

    ''' <summary>
    ''' Writes the files of lstFile into the archive fileZip (replaced if present) at compression
    ''' livello (0-9). With mantieniCartelle each entry keeps its path below the folder all the files
    ''' share, so an export folder's Moduli\ and Allegati\ files go in as Moduli/... and Allegati/...;
    ''' otherwise every entry is the bare file name.
    ''' </summary>
    Public Shared Sub creaZipFile(ByVal fileZip As String, ByVal lstFile As List(Of String), ByVal livello As Integer, ByVal mantieniCartelle As Boolean)
        ' The paths may mix "\" and "/" (the export builds some names by concatenation).
        Dim nomi As List(Of String) = lstFile.Select(Function(f) f.Replace("\"c, "/"c)).ToList()
        Dim base As String = cartellaComune(nomi)

        Using zip As New ZipOutputStream(File.Create(fileZip))
            zip.SetLevel(livello)
            For i As Integer = 0 To lstFile.Count - 1
                Dim nomeEntry As String
                If mantieniCartelle Then
                    nomeEntry = nomi(i).Substring(base.Length)
                Else
                    nomeEntry = nomi(i).Substring(nomi(i).LastIndexOf("/"c) + 1)
                End If
                Dim entry As New ZipEntry(ZipEntry.CleanName(nomeEntry))
                entry.DateTime = File.GetLastWriteTime(lstFile(i))
                zip.PutNextEntry(entry)
                Using sorgente As FileStream = File.OpenRead(lstFile(i))
                    sorgente.CopyTo(zip)
                End Using
                zip.CloseEntry()
            Next
        End Using
    End Sub

    ''' <summary>The folder (ending in "/") that contains every one of the paths.</summary>
    Private Shared Function cartellaComune(ByVal nomi As List(Of String)) As String
        If nomi.Count = 0 Then Return ""
        Dim base As String = nomi(0).Substring(0, nomi(0).LastIndexOf("/"c) + 1)
        For Each nome As String In nomi
            While Not nome.StartsWith(base, StringComparison.OrdinalIgnoreCase)
                base = base.Substring(0, base.TrimEnd("/"c).LastIndexOf("/"c) + 1)
            End While
        Next
        Return base
    End Function

    ''' <summary>Extracts every entry of fileZip below cartellaDestinazione, subfolders included.</summary>
    Public Shared Sub estraiZIPfile(ByVal fileZip As String, ByVal cartellaDestinazione As String)
        Using zip As New ZipFile(fileZip)
            For Each entry As ZipEntry In zip
                Dim nomeRelativo As String = entry.Name.Replace("\"c, "/"c).Replace("/"c, Path.DirectorySeparatorChar)
                Dim destinazione As String = Path.Combine(cartellaDestinazione, nomeRelativo)
                If entry.IsDirectory Then
                    Directory.CreateDirectory(destinazione)
                ElseIf entry.IsFile Then
                    Directory.CreateDirectory(Path.GetDirectoryName(destinazione))
                    Using origine As Stream = zip.GetInputStream(entry), uscita As FileStream = File.Create(destinazione)
                        origine.CopyTo(uscita)
                    End Using
                End If
            Next
        End Using
    End Sub
End Class
