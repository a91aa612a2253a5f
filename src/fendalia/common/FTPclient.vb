' The FTP client that the production export (EsportaFileZip) calls; FtpWebRequest does the transfer.
Imports System.IO
Imports System.Net

Namespace fendalia.common
    ''' <summary>
    ''' Uploads files to one FTP server with one account. The server may be given as a host
    ''' ("ftp.example.com"), host:port, or an ftp:// address.
    ''' </summary>
    Public Class FTPclient

        Private ReadOnly mServer As String
        Private ReadOnly mCredenziali As NetworkCredential

        Public Sub New(ByVal server As String, ByVal user As String, ByVal password As String)
            mServer = If(server.StartsWith("ftp://", StringComparison.OrdinalIgnoreCase), server, "ftp://" & server).TrimEnd("/"c)
            mCredenziali = New NetworkCredential(user, password)
        End Sub

        ''' <summary>
        ''' Sends the local file to remoteFile (a path on the server, e.g. "/04/name.zip"), in binary
        ''' mode. True when the server confirms the transfer; a refused login or path raises the
        ''' WebException with the server's answer.
        ''' </summary>
        Public Function Upload(ByVal localFile As String, ByVal remoteFile As String) As Boolean
            Dim richiesta As FtpWebRequest = CType(WebRequest.Create(New Uri(mServer & "/" & remoteFile.TrimStart("/"c))), FtpWebRequest)
            richiesta.Method = WebRequestMethods.Ftp.UploadFile
            richiesta.Credentials = mCredenziali
            richiesta.UseBinary = True
            Using sorgente As FileStream = File.OpenRead(localFile)
                richiesta.ContentLength = sorgente.Length
                Using destinazione As Stream = richiesta.GetRequestStream()
                    sorgente.CopyTo(destinazione)
                End Using
            End Using
            Using risposta As FtpWebResponse = CType(richiesta.GetResponse(), FtpWebResponse)
                Return risposta.StatusCode = FtpStatusCode.ClosingData OrElse risposta.StatusCode = FtpStatusCode.FileActionOK
            End Using
        End Function

        ''' <summary>
        ''' Copies remoteFile (a path on the server, as for Upload) into localFile, in binary mode.
        ''' </summary>
        Public Function Download(ByVal remoteFile As String, ByVal localFile As String) As Boolean
            Dim richiesta As FtpWebRequest = CType(WebRequest.Create(New Uri(mServer & "/" & remoteFile.TrimStart("/"c))), FtpWebRequest)
            richiesta.Method = WebRequestMethods.Ftp.DownloadFile
            richiesta.Credentials = mCredenziali
            richiesta.UseBinary = True
            Using risposta As FtpWebResponse = CType(richiesta.GetResponse(), FtpWebResponse)
                Using sorgente As Stream = risposta.GetResponseStream(), destinazione As FileStream = File.Create(localFile)
                    sorgente.CopyTo(destinazione)
                End Using
                Return True
            End Using
        End Function
    End Class
End Namespace
